Imports System.IO
Imports System.IO.Pipes
Imports System.Net
Imports System.Security.Permissions
Public Class Form1
    ''' <summary>
    ''' Used only by Form1_Load to fetch the connector executable on first run; its IsBusy flag
    ''' drives the wait loop there.
    ''' </summary>
    Private WithEvents downloadClient As New WebClient
    ''' <summary>
    ''' Number of directory entries found in the current listing pass of verbindescreen. It is reset
    ''' to 0 at the start of each pass and its final value is shown in Label22.
    ''' </summary>
    Public Ordnerdatein As Integer = 0
    ''' <summary>
    ''' Running sum of file sizes, in bytes, over one listing pass of verbindescreen. It is
    ''' converted to MB for Label19 and then reset.
    ''' </summary>
    Dim Speicherplatz As Long = 0
    ''' <summary>
    ''' Server end of the pipe named "Shutdown". makeonline waits here for the connector to attach.
    ''' After that, Backgroundcheck and verbindescreen write "1" to it, while FlatButton1 and
    ''' Button3 write "0". Each write is a single byte, because both digits are one byte in
    ''' windows-1256.
    ''' </summary>
    Public Commandpipe = New NamedPipeServerStream("Shutdown") 'Server Steam Undertigt 
    ''' <summary>
    ''' The first address returned for the local host name, resolved once when the form is
    ''' constructed. It is appended to every line written to Logs.Connection.
    ''' </summary>
    Dim Ip = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName()).AddressList(0).ToString()
    ''' <summary>
    ''' Client end of the pipe "Boo". Verbinde creates and reads it, and FormClosing closes it.
    ''' Form1_Load tests IsConnected right after starting Verbinde in the background, so at that
    ''' moment the field can still be Nothing; the resulting exception there leads to MakeOffline.
    ''' </summary>
    Public ClientPipe As NamedPipeClientStream

    ''' <summary>
    ''' Returns True when the ping succeeds and False when it fails. If Ping throws, the empty Catch
    ''' falls through and the function returns Nothing.
    ''' </summary>
    Private Function Internet()
        Try
            If Not My.Computer.Network.Ping("www.google.De") Then
                Return False
            End If
            Return True
        Catch ex As Exception

        End Try
    End Function

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lets the worker threads started below set control properties directly. Backgroundcheck,
        ' makeonline and MakeOffline do so without Invoke.
        CheckForIllegalCrossThreadCalls = False
        ' First run: the folder is missing, so it is created and the connector executable is
        ' downloaded. No connection data can exist yet, so nothing else starts in this branch.
        If (My.Computer.FileSystem.DirectoryExists("C:\MyFTP_Cloud") = False) Then
            MkDir("C:\MyFTP_Cloud")
            Dim downloadAddress As String = My.Settings.Downloadlink
            Dim saveFilePath As String = "C:\MyFTP_Cloud\MyFTPCloud_Connection.exe"
            Me.downloadClient.DownloadFileAsync(New Uri(downloadAddress), saveFilePath)
            ' Holds Load until the asynchronous download ends, while still pumping window
            ' messages.
            Do While downloadClient.IsBusy = True
                Application.DoEvents()
            Loop
        ElseIf (My.Computer.FileSystem.FileExists("C:\MyFTP_Cloud/Data.Connections")) Then
            Dim liest As String() = System.IO.File.ReadAllLines("C:\MyFTP_Cloud\Data.Connections")
            My.Settings.Pfad = liest(0)
            My.Settings.benutzer = liest(1)
            My.Settings.Passwort = liest(2)
            My.Settings.FTPlink = liest(3)
            ' Verbinde and Backgroundcheck run on thread-pool threads through delegate
            ' BeginInvoke. Both loop without end, so the EndInvoke callbacks run only if an
            ' exception escapes them.
            Dim verbindeAction As New Action(AddressOf Verbinde)
            verbindeAction.BeginInvoke(AddressOf verbindeAction.EndInvoke, Nothing)
            Dim bg As New Action(AddressOf Backgroundcheck)
            bg.BeginInvoke(AddressOf bg.EndInvoke, Nothing)
            Try
                If (ClientPipe.IsConnected) Then
                    Dim screenAction As New Action(AddressOf verbindescreen)
                    screenAction.BeginInvoke(AddressOf screenAction.EndInvoke, Nothing)
                Else

                    MakeOffline()
                End If

            Catch ex As Exception
                MakeOffline()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' One-second heartbeat for two status icons. PictureBox1 shows whether Logs.Connection exists
    ''' on the FTP server, or can be created there with a log line. PictureBox5 shows whether
    ''' writing "1" to the command pipe succeeds.
    ''' </summary>
    Sub Backgroundcheck()

        While (True)
            Try


                Dim FTPPfadserver = My.Settings.FTPlink + "Logs.Connection"
                If (CheckIfFtpFileExists(FTPPfadserver)) Then

                    PictureBox1.Image = My.Resources.icon_803718_640
                Else

                    Try
                        Dim Ftpclient As New WebClient
                        Ftpclient.Credentials = (New NetworkCredential(My.Settings.benutzer, My.Settings.Passwort))
                        Dim texttowrite As String = ""
                        ' UploadString replaces the whole file, so appending means download,
                        ' concatenate, then upload. For example, existing text "A" becomes "A ###*
                        ' Hintergrundconnectionchack <time> Ip <ip>".
                        If (CheckIfFtpFileExists(FTPPfadserver)) Then
                            texttowrite = Ftpclient.DownloadString(FTPPfadserver)
                        End If

                        Ftpclient.UploadString(FTPPfadserver, (texttowrite + " ###* Hintergrundconnectionchack " + Now.ToString("yyyy-MM-dd HH:mm:ss.fff") + " Ip " + Ip))
                        PictureBox1.Image = My.Resources.icon_803718_640
                    Catch ex As Exception
                        ' Any failure to create the log file turns the server icon into a cross.
                        ' Errors from the first existence check fall to the outer empty Catch and
                        ' leave the icon unchanged.
                        PictureBox1.Image = My.Resources.kreuz

                    End Try

                End If
            Catch ex As Exception

            End Try
            Try
                ' Writes only while a connector is attached. If the write throws, the icon shows
                ' the cross.
                If (Commandpipe.IsConnected) Then


                    Dim bytes() As Byte = System.Text.Encoding.GetEncoding("windows-1256").GetBytes("1")
                    Commandpipe.Write(bytes, 0, bytes.Length)
                    PictureBox5.Image = My.Resources.icon_803718_640
                End If


            Catch ex As Exception
                PictureBox5.Image = My.Resources.kreuz
            End Try
            Threading.Thread.Sleep(1000)
        End While
    End Sub
    ''' <summary>
    ''' Tries up to 101 times (0 To 100) to append a "Connecting" line to Logs.Connection, then
    ''' launches the connector. Versuche counts failures and is reset to 0 only on success. After
    ''' 101 failures it is 101, so the method shows an error and stops.
    ''' </summary>
    Sub StarteConnecter()
        Dim Versuche As Integer = 0
        For lo As Integer = 0 To 100
            Try
                ' Runs on a worker thread from Task.Run, so text box updates go through Invoke.
                ' The attempt number shown is the count of earlier failures, so the first attempt
                ' reads 0.
                Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "Überprüfe Verbindung! Versuch  " & Versuche & "")))
                Invoke(New Action(Sub() TextBox6.AppendText("" + vbNewLine + "Überprüfe Verbindung! Versuch  " & Versuche & "")))
                Dim FTPPfadserver = My.Settings.FTPlink + "Logs.Connection"

                Dim Ftpclient As New WebClient
                Ftpclient.Credentials = (New NetworkCredential(My.Settings.benutzer, My.Settings.Passwort))

                Dim texttowrite As String = ""
                If (CheckIfFtpFileExists(FTPPfadserver)) Then
                    texttowrite = Ftpclient.DownloadString(FTPPfadserver)
                End If

                Ftpclient.UploadString(FTPPfadserver, (texttowrite + " ###* Connecting " + Now.ToString("yyyy-MM-dd HH:mm:ss.fff") + " Ip " + Ip))
                Versuche = 0
                Exit For
            Catch ex As Exception
                Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "Fehler beim Verbinden! " + ex.Message)))
                Versuche += 1
            End Try

        Next
        ' Versuche is greater than 0 only when every attempt failed.
        If Not Versuche <= 0 Then
            MsgBox("Fehler beim Verbinden zum Server! Kann Client nicht einloggen! Überprüfe deine eingaben", MsgBoxStyle.Critical, "Fehler")
            Exit Sub
        End If
        Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "###--- Erfolgreich verbunden ---###")))
        Invoke(New Action(Sub() TextBox6.AppendText("" + vbNewLine + "###--- Erfolgreich verbunden ---###")))
        ' The executable must already exist from the first-run download. UseShellExecute False
        ' starts it directly as a process.
        If (My.Computer.FileSystem.FileExists("C:\MyFTP_Cloud/MyFTPCloud_Connection.exe")) Then
            Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "Starte Connector Anwendung")))
            System.Diagnostics.Process.Start(New ProcessStartInfo(Path.GetFullPath("C:\MyFTP_Cloud/MyFTPCloud_Connection.exe")) With {.UseShellExecute = False})
        Else
            MsgBox("Connector Anwendung wurde nicht gefunden! Installiere es erneut!", MsgBoxStyle.Critical, "Fehler")
            End If


    End Sub
    ''' <summary>
    ''' Blocks until the connector opens the "Shutdown" pipe, then switches the UI to online and
    ''' runs verbindescreen on this same thread. Verbinde calls this again after every reconnect.
    ''' Any exception from the wait, such as the pipe already being connected from an earlier round,
    ''' is swallowed, and the UI is switched online anyway.
    ''' </summary>
    Sub makeonline()
        Try
            Commandpipe.WaitForConnection()
            Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "CommandPipe erfolgreich gestartet ")))
            Invoke(New Action(Sub() TextBox6.AppendText("" + vbNewLine + "CommandPipe erfolgreich gestartet ")))
            PictureBox5.Image = My.Resources.icon_803718_640

        Catch ex As Exception
        End Try
        PictureBox3.Image = My.Resources.icon_803718_640
        Button2.Visible = (False)
        Label7.Text = ("Verbunden")
        TextBox5.Visible = (True)
        verbindescreen()
    End Sub
    ''' <summary>
    ''' Connects as client to the pipe "Boo", blocking until that server exists, and starts
    ''' makeonline in the background. It then copies each message it reads into TextBox6. When Read
    ''' returns 0 or the pipe drops, it logs, closes the pipe, goes offline and jumps back to
    ''' ErrorEXit to wait for the next connector, so it never returns normally.
    ''' </summary>
    Private Sub Verbinde()


ErrorEXit:

        ClientPipe = New NamedPipeClientStream("Boo")
        ClientPipe.Connect()
        Invoke(New Action(Sub() TextBox5.AppendText("" + vbNewLine + "ConnectorPipe erfolgreich gestartet ")))
        Invoke(New Action(Sub() TextBox6.AppendText("" + vbNewLine + "ConnectorPipe erfolgreich gestartet ")))
        PictureBox4.Image = My.Resources.icon_803718_640
        Dim onlineAction As New Action(AddressOf makeonline)
        onlineAction.BeginInvoke(AddressOf onlineAction.EndInvoke, Nothing)
        Do
            ' New Byte(1000) holds 1001 bytes, and longer messages arrive across several reads.
            ' ReDim trims the array to the bytes read; for Readed = 5 it becomes indices 0 to 4,
            ' so no trailing zero bytes are decoded.
            Dim messageBuffer As Byte() = New Byte(1000) {}
            Dim Readed = ClientPipe.Read(messageBuffer, 0, messageBuffer.Length)
            If Readed = 0 Then Exit Do
            ReDim Preserve messageBuffer(Readed - 1)
            Invoke(New Action(Sub() TextBox6.AppendText(vbNewLine + System.Text.Encoding.GetEncoding("windows-1256").GetString(messageBuffer))))
        Loop While ClientPipe.IsConnected

        Invoke(New Action(Sub() TextBox6.AppendText("Error! Keine Pipe verbindung zu Connector!")))
        ClientPipe.Close()
        MakeOffline()

        GoTo ErrorEXit

    End Sub
    ''' <summary>
    ''' Resets the status controls to the disconnected look. It is called from the UI thread and
    ''' from worker threads.
    ''' </summary>
    Sub MakeOffline()
        PictureBox3.Image = My.Resources.kreuz
        Button2.Text = ("Starte Verbindung")
        Button2.Visible = (True)
        Label7.Text = ("Nicht Verbunden")
        Button2.BackColor = (Color.ForestGreen)
        TextBox5.Visible = (False)
        ' Repeats until all four labels read "-----", which normally takes one pass.
        Do While Label22.Text <> "-----" Or Label18.Text <> "-----" Or Label17.Text <> "-----" Or Label19.Text <> "-----"
            Label22.Text = "-----"
            Label18.Text = "-----"
            Label17.Text = "-----"
            Label19.Text = "-----"
        Loop
        PictureBox4.Image = My.Resources.kreuz
    End Sub
#Disable Warning IDE1006 ' Benennungsstile
    ''' <summary>
    ''' Status refresh loop. Each round sends "1" on the command pipe and lists the FTP root. It
    ''' counts entries except ".", ".." and the log file, sums their sizes, and shows count, MB,
    ''' link and user. It leaves only when the command pipe is not connected or the write throws. An
    ''' FTP error calls MakeOffline, but the loop goes on.
    ''' </summary>
    Private Async Sub verbindescreen()
#Enable Warning IDE1006 ' Benennungsstile


        Label22.Text = "0"
        Me.Refresh()
verbindeScreenread:
        Try

            If Commandpipe.IsConnected Then

                Dim bytes() As Byte = System.Text.Encoding.GetEncoding("windows-1256").GetBytes("1")
                Commandpipe.Write(bytes, 0, bytes.Length)
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try

        Label7.Text = (". . . .")
        Me.Refresh()
        ' This 900 ms pause plus the FTP round trips set the refresh rate.
        Await Task.Delay(900)

        Speicherplatz = 0
        Ordnerdatein = 0
        Try


            Dim listRequest As FtpWebRequest = WebRequest.Create(My.Settings.FTPlink)
            listRequest.Method = WebRequestMethods.Ftp.ListDirectory
            listRequest.Credentials = New NetworkCredential(My.Settings.benutzer, My.Settings.Passwort)
            Dim listResponse As FtpWebResponse = listRequest.GetResponse

            Using reader As New StreamReader(listResponse.GetResponseStream)
                While Not reader.EndOfStream()

                    ' Read the contents of the directory
                    Dim directoryEntry As String

                    directoryEntry = reader.ReadLine()


                    If (directoryEntry = "." Or directoryEntry = ".." Or directoryEntry = "Logs.Connection") Then
                        GoTo nextEntry
                    End If
                    Try
                        Ordnerdatein += 1
                        ' The count on screen is parsed from Label22 and only raised, so it climbs
                        ' as entries are found. After a failed parse it holds "----" and restarts
                        ' from 0.
                        If (Label22.Text = "----") Then
                            Label22.Text = "0"
                        End If
                        Dim currentdatein As Integer = Label22.Text
                        If (currentdatein < Ordnerdatein) Then
                            Label22.Text = Ordnerdatein
                        End If


                    Catch ex As Exception
                        ' Non-numeric label text makes the conversion throw, and the count is then
                        ' marked unknown.
                        Label22.Text = "----"
                    End Try



                    ' The entry name is appended directly to the link, so FTPlink needs a trailing
                    ' "/". If the size request for any entry fails, the whole pass ends in the
                    ' outer Catch.
                    Dim request As FtpWebRequest = WebRequest.Create(New Uri(My.Settings.FTPlink + directoryEntry))
                    request.Credentials = New NetworkCredential(My.Settings.benutzer, My.Settings.Passwort)
                    request.Method = WebRequestMethods.Ftp.GetFileSize
                    request.UseBinary = True
                    Dim Response As FtpWebResponse = request.GetResponse
                    Speicherplatz += Response.ContentLength
                    Response.Close()


nextEntry:


                End While
                Label22.Text = Ordnerdatein
                ' 1048576 = 1024 × 1024, so 3,145,728 bytes shows as "3 MB".
                Label19.Text = (Math.Round(Speicherplatz / 1048576, 2).ToString() + " MB")
                Speicherplatz = 0
                Label17.Text = (My.Settings.FTPlink)
                Label18.Text = (My.Settings.benutzer)


            End Using
        Catch ex As Exception
            MakeOffline()

        End Try


        Label7.Text = (" . . . .")
        Me.Refresh()
        GoTo verbindeScreenread

    End Sub


    ''' <summary>
    ''' No Handles clause wires this handler. Button2_Click_1 does the same check and start.
    ''' </summary>
    Private Async Sub Button1_Click(sender As Object, e As EventArgs)
        ' All four settings must be non-empty before a connection is attempted.
        If My.Settings.Passwort = "" Or My.Settings.FTPlink = "" Or My.Settings.benutzer = "" Or My.Settings.Pfad = "" Then
            MsgBox("Du musst erst deine Verbindungsdaten angeben! Daten Fehlen oder sind unvollstandig!", MsgBoxStyle.Critical, "Daten Fehlerhaft")
            Exit Sub
        End If

        PictureBox3.Image = My.Resources.Download__5_
        TextBox5.Visible = True
        Await Task.Run(AddressOf StarteConnecter)

    End Sub

    Private Async Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        If My.Settings.Passwort = "" Or My.Settings.FTPlink = "" Or My.Settings.benutzer = "" Or My.Settings.Pfad = "" Then
            MsgBox("Du musst erst deine Verbindungsdaten angeben! Daten Fehlen oder sind unvollstandig!", MsgBoxStyle.Critical, "Daten Fehlerhaft")
            Exit Sub
        End If
        ' Switches to the second tab and sets the gear icons while StarteConnecter runs off the UI
        ' thread.
        FlatTabControl1.SelectTab(1)
        PictureBox3.Image = My.Resources.zahnrad2
        PictureBox4.Image = My.Resources.zahnrad2
        PictureBox5.Image = My.Resources.zahnrad2
        PictureBox1.Image = My.Resources.zahnrad2
        TextBox5.Visible = True
        Await Task.Run(AddressOf StarteConnecter)
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' The Try covers ClientPipe still being Nothing when Verbinde never created it.
            ClientPipe.Close()
        Catch ex As Exception

        End Try

    End Sub








    Private Sub FormSkin1_Click(sender As Object, e As EventArgs) Handles FormSkin1.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FlatMini1_Click(sender As Object, e As EventArgs) Handles FlatMini1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FlatClose1_Click(sender As Object, e As EventArgs) Handles FlatClose1.Click
        Application.Exit()
    End Sub

    Private Sub FlatButton1_Click(sender As Object, e As EventArgs) Handles FlatButton1.Click
        ' Sends the single byte "0" to the connector when it is attached; otherwise does nothing.
        If Commandpipe.IsConnected Then

            Dim bytes() As Byte = System.Text.Encoding.GetEncoding("windows-1256").GetBytes("0")
            Commandpipe.Write(bytes, 0, bytes.Length)
        End If

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub
    ''' <summary>
    ''' Saves the fields in the order path (TextBox4), user (TextBox2), password (TextBox3), FTP
    ''' link (TextBox1), then reloads them into settings as Form1_Load does. Writing needs the
    ''' C:\MyFTP_Cloud folder created on first run. If a connector is attached, it sends "0" and
    ''' restarts the connection like Button2. The success message appears either way.
    ''' </summary>
    Private Async Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Then
            MsgBox("Fülle bitte alle Felder richtig aus!", MsgBoxStyle.Exclamation, "Fehler")
            Exit Sub
        End If
        Dim file As New System.IO.StreamWriter("C:\MyFTP_Cloud\Data.Connections")
        file.WriteLine(TextBox4.Text)
        file.WriteLine(TextBox2.Text)
        file.WriteLine(TextBox3.Text)
        file.WriteLine(TextBox1.Text)
        file.Close()
        Dim liest As String() = System.IO.File.ReadAllLines("C:\MyFTP_Cloud\Data.Connections")
        My.Settings.Pfad = liest(0)
        My.Settings.benutzer = liest(1)
        My.Settings.Passwort = liest(2)
        My.Settings.FTPlink = liest(3)
        If Commandpipe.IsConnected Then

            Dim bytes() As Byte = System.Text.Encoding.GetEncoding("windows-1256").GetBytes("0")
            Commandpipe.Write(bytes, 0, bytes.Length)
            If My.Settings.Passwort = "" Or My.Settings.FTPlink = "" Or My.Settings.benutzer = "" Or My.Settings.Pfad = "" Then
                MsgBox("Du musst erst deine Verbindungsdaten angeben! Daten Fehlen oder sind unvollstandig!", MsgBoxStyle.Critical, "Daten Fehlerhaft")
                Exit Sub
            End If
            FlatTabControl1.SelectTab(1)
            PictureBox3.Image = My.Resources.zahnrad2
            PictureBox4.Image = My.Resources.zahnrad2
            PictureBox5.Image = My.Resources.zahnrad2
            PictureBox1.Image = My.Resources.zahnrad2
            TextBox5.Visible = True
            Await Task.Run(AddressOf StarteConnecter)
        End If

        MsgBox("Daten wurden erfolgreich geupdatet!", MsgBoxStyle.Information, "Aktion erfolgreich")
    End Sub

#Region "Checkfunctions"
    ''' <summary>
    ''' Probes for the file by requesting its size. It returns False only for no response, file
    ''' unavailable, Undefined or not logged in. Any other FTP status counts as existing, and
    ''' exceptions that are not a WebException propagate to the caller.
    ''' </summary>
    Public Function CheckIfFtpFileExists(ByVal fileUri As String) As Boolean
        Dim request As FtpWebRequest = CType(FtpWebRequest.Create(fileUri),  _
            FtpWebRequest)
        request.Credentials = New NetworkCredential( _
            My.Settings.benutzer, My.Settings.Passwort)

        ' FTP Method 
        request.Method = WebRequestMethods.Ftp.GetFileSize

        Try
            Dim response As FtpWebResponse = CType(request.GetResponse,  _
                FtpWebResponse)
            response.Close()

        Catch ex As WebException
            Dim response As FtpWebResponse = CType(ex.Response, FtpWebResponse)

            If response Is Nothing OrElse FtpStatusCode.ActionNotTakenFileUnavailable = response.StatusCode OrElse FtpStatusCode.Undefined = response.StatusCode OrElse FtpStatusCode.NotLoggedIn = response.StatusCode Then
                Return False
            End If
        End Try
        Return True
    End Function
#End Region

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub


End Class
