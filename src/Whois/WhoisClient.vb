' Sends a plain WHOIS query over TCP port 43 to a server named from the domain's last label and
' returns the whole ASCII reply. Argument problems throw before any socket is opened, while any
' failure during lookup, connect or receive is swallowed and yields an empty string.
Imports System.IO

Namespace Whois
Public Class WhoisClient

    Private Sub New()
    End Sub

    Public Shared Function Query(ByVal domain As String) As String

        If domain Is Nothing Then
            Throw New ArgumentNullException()
        End If

        Dim dotIndex As Integer = domain.LastIndexOf(".")

        ' Rejects names with no dot or a trailing dot, since no TLD could be taken; for example
        ' "example." gives dotIndex 7, which equals Length - 1.
        If dotIndex < 0 OrElse dotIndex = domain.Length - 1 Then
            Throw New ArgumentException()
        End If

        Dim result As String = ""
        Dim sock As Net.Sockets.Socket = Nothing

        Try
            Dim buffer() As Byte
            Dim TLD As String = domain.Substring(dotIndex + 1)

            ' ソケットを作成する
            sock = New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)

            ' 該当するwhoisサーバーに接続する
            sock.Connect(New Net.IPEndPoint(Net.Dns.GetHostEntry(TLD & ".whois-servers.net").AddressList(0), 43))

            ' データを送信する（問い合わせる）
            sock.Send(Text.Encoding.ASCII.GetBytes(domain & vbCrLf))

            ' 応答を受信する（受信したデータをデコードする．）
            buffer = New Byte(1023) {}
            Dim received As Integer = sock.Receive(buffer)
            ' Receive returning 0 means the server closed the connection, which ends the reply;
            ' each pass appends up to 1024 bytes.
            Do While received > 0
                result &= Text.Encoding.ASCII.GetString(buffer, 0, received)
                received = sock.Receive(buffer)
            Loop

            ' 受信終了
            sock.Shutdown(Net.Sockets.SocketShutdown.Both)

        Catch ex As Exception
            result = ""

        Finally
            ' ソケットを閉じる
            If Not sock Is Nothing Then
                sock.Close()
            End If

        End Try

        Return result

    End Function

End Class
End Namespace
