' Starts the main form once a network is available, retrying briefly and showing an error box if
' one never appears.
Imports System.Threading
Imports System.Net.NetworkInformation

Namespace RankTracker
Module Startup

    Public Sub Main()
        RunWhenNetworkReady()
    End Sub

    Public Sub RunWhenNetworkReady()

        Dim count As Integer = 0

        Do While NetworkInterface.GetIsNetworkAvailable() = False

            ' Reached on the sixth check, after about 25 seconds of sleeping.
            If count = 5 Then
                MsgBox("ネットワーク接続エラー")
                Exit Sub
            End If

            count += 1

            Thread.Sleep(5000)

        Loop

        Application.Run(New MainForm())

    End Sub

End Module
End Namespace
