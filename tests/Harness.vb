Imports System.Reflection

''' <summary>
''' Opens Form1 as the program makes it, in the working folder that tests/run.sh lays out for
''' C:\MyFTP_Cloud, and drives it as a user would: clicks, waits, answers message boxes.
''' </summary>
Friend Module Harness

    Friend ReadOnly FtpLink As String = Environment.GetEnvironmentVariable("MYFTP_FTP")
    Friend ReadOnly FtpFolder As String = Environment.GetEnvironmentVariable("MYFTP_FTP_DIR")
    Friend ReadOnly Connector As String = Environment.GetEnvironmentVariable("MYFTP_CONNECTOR")
    Friend ReadOnly Folder As String = "C:\MyFTP_Cloud"

    Sub New()
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("MYFTP_WORK")
    End Sub

    Friend Function Open() As Form1
        Settings("Downloadlink") = Environment.GetEnvironmentVariable("MYFTP_DOWNLOAD")
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Saved connection data, as "Daten Speichern" leaves it, and, unless told not to, the connector in the folder.</summary>
    Friend Sub SaveData(link As String, Optional withConnector As Boolean = True)
        Directory.CreateDirectory(Folder)
        File.WriteAllLines(Folder & "\Data.Connections", {"pfad", "user", "pass", link})
        If withConnector Then File.Copy(Connector, Folder & "\MyFTPCloud_Connection.exe", True)
        For Each name As String In Directory.GetFiles(FtpFolder)
            File.Delete(name)
        Next
    End Sub

    Friend Sub Close(form As Form1)
        form.Commandpipe.Dispose()
        form.Dispose()
    End Sub

    Friend Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    Friend Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Calls the control's protected On... method with e, as the window system does.</summary>
    Friend Sub Raise(control As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Runs the action, waits for the message box it leads to and closes it; returns its text.</summary>
    Friend Function AnswerMessageBox(action As Action, Optional seconds As Integer = 60) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    Dim field As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If field IsNot Nothing AndAlso text Is Nothing Then
                        text = CStr(field.GetValue(box))
                        box.Invoke(New Action(AddressOf box.Close))
                    End If
                Next
            End Sub
        timer.Start()
        action()
        WaitFor(Function() text IsNot Nothing, seconds)
        timer.Dispose()
        Return text
    End Function
End Module
