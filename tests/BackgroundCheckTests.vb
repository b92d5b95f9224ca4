' J6 background check: Form1 started with saved data, no connector running.
Public Class BackgroundCheckTests

    <Fact>
    Public Sub ServerIconIsTheCheckWhileTheLogIsThereAndTheCrossWhenTheServerFails()
        SaveData(FtpLink)
        Dim form As Form1 = Open()
        Dim log As String = Path.Combine(FtpFolder, "Logs.Connection")
        ' The check icon must show while the log file is there, and the log must hold the
        ' background check entry.
        Assert.True(WaitFor(Function() form.PictureBox1.Image Is Global.MyFTPCloud.My.Resources.icon_803718_640))
        Assert.Contains(" ###* Hintergrundconnectionchack ", File.ReadAllText(log))
        ' Saving a link the test expects to fail must turn the icon into the cross within
        ' WaitFor's 30 seconds.
        Settings.FTPlink = "ftp://127.0.0.1:9/"
        Assert.True(WaitFor(Function() form.PictureBox1.Image Is Global.MyFTPCloud.My.Resources.kreuz))
        Close(form)
    End Sub
End Class
