' Stands in for a browser engine for Mono's WebBrowser control, for running the program here.
' With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser.Manager loads the assembly mono-webkit and
' creates Mono.WebKit.WebBrowser as its engine (Mono.WebBrowser.IWebBrowser). That interface has
' an event whose handler returns a value (CreateNewWindow), which Visual Basic cannot declare, so
' the engine is handed over as a proxy: each call on the interface goes to the Engine's public
' member of the same name, and a member the Engine lacks does nothing. It draws nothing.
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports Mono.WebBrowser

Namespace Mono.WebKit

    <EngineProxy>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Friend Class EngineProxyAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New EngineProxy(serverType).GetTransparentProxy()
        End Function
    End Class

    Friend Class EngineProxy
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly _engine As New Engine()

        Public Sub New(ByVal serverType As Type)
            MyBase.New(serverType)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType Is GetType(IWebBrowser)
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            ' The control's new WebBrowser is this proxy; its constructor does nothing.
            If TypeOf msg Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            End If
            Dim methodCall As IMethodCallMessage = msg
            Dim member As MethodInfo = GetType(Engine).GetMethod(methodCall.MethodName, methodCall.MethodSignature)
            Dim result As Object = Nothing
            If member IsNot Nothing Then
                Try
                    result = member.Invoke(_engine, methodCall.Args)
                Catch ex As TargetInvocationException
                    Return New ReturnMessage(ex.InnerException, methodCall)
                End Try
            ElseIf TypeOf methodCall.MethodBase Is MethodInfo Then
                Dim returnType As Type = DirectCast(methodCall.MethodBase, MethodInfo).ReturnType
                If returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then
                    result = Activator.CreateInstance(returnType)
                End If
            End If
            Return New ReturnMessage(result, Nothing, 0, methodCall.LogicalCallContext, methodCall)
        End Function
    End Class

End Namespace
