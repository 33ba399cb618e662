Namespace RankTracker
''' <summary>
''' The about dialog: the program's name and version.
''' </summary>
Public Class AboutForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = My.Application.Info.Title
        Me.ClientSize = New Size(300, 80)
        Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                        .Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString()})
    End Sub
End Class
End Namespace
