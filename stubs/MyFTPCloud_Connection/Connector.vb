' Stand-in for the connector MyFTPCloud_Connection.exe, a separate program of the product's maker that
' can't be had here. It serves pipe "Boo" and tells the manager there what it does, joins the manager's
' command pipe "Shutdown", reads its keep-alives "1" and ends on "0". When the manager goes away, it
' serves "Boo" again for the next one.
Imports System.IO.Pipes
Imports System.Text

Module Connector

    Private ReadOnly Windows1256 As Encoding = Encoding.GetEncoding("windows-1256")

    Sub Main()
        Do
            Using boo As New NamedPipeServerStream("Boo")
                boo.WaitForConnection()
                Tell(boo, "Connector bereit")
                Using commands As New NamedPipeClientStream("Shutdown")
                    commands.Connect()
                    Tell(boo, "CommandPipe verbunden")
                    Dim buffer(1000) As Byte
                    Do
                        Dim count As Integer = 0
                        Try
                            count = commands.Read(buffer, 0, buffer.Length)
                        Catch ex As System.IO.IOException
                        End Try
                        If count = 0 Then Exit Do
                        If Windows1256.GetString(buffer, 0, count).Contains("0") Then
                            Tell(boo, "Connector wird beendet")
                            Return
                        End If
                    Loop
                End Using
            End Using
        Loop
    End Sub

    Private Sub Tell(boo As NamedPipeServerStream, message As String)
        Dim bytes As Byte() = Windows1256.GetBytes(message)
        Try
            boo.Write(bytes, 0, bytes.Length)
            boo.Flush()
        Catch ex As System.IO.IOException
        End Try
    End Sub
End Module
