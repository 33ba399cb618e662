' Stands in for the Microsoft Script Control (COM, MSScriptControl), for running the program here:
' the interface and class the program calls, with the script run by Jint.
Imports Jint

Namespace MSScriptControl

    Public Interface ScriptControl
        Property Language As String
        Sub AddCode(ByVal Code As String)
        Function Run(ByVal ProcedureName As String, ByVal ParamArray Parameters As Object()) As Object
    End Interface

    Public Class ScriptControlClass
        Implements ScriptControl

        Private ReadOnly _engine As Engine

        Public Sub New()
            _engine = New Engine()
            ' The script's ActiveXObject gives an empty object: there is no COM here.
            _engine.Execute("function ActiveXObject(progId){}")
        End Sub

        Public Property Language As String Implements ScriptControl.Language

        Public Sub AddCode(ByVal Code As String) Implements ScriptControl.AddCode
            _engine.Execute(Code)
        End Sub

        Public Function Run(ByVal ProcedureName As String, ByVal ParamArray Parameters As Object()) As Object Implements ScriptControl.Run
            Dim values As New List(Of Object)
            For Each p In Parameters
                ' The program hands over an ArrayList, which reaches the script as a COM object is read
                ' there: list(0) gives its first item.
                Dim list As IList = p
                values.Add(New Func(Of Integer, Object)(Function(i) list(i)))
            Next
            Return _engine.Invoke(ProcedureName, values.ToArray()).ToObject()
        End Function

    End Class

End Namespace
