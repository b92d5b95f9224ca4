''' <summary>
''' Form1 started with saved data, online after "Verbindung Starten" has started the connector stand-in,
''' with two files of 1 MiB and 0.5 MiB in the FTP folder.
''' </summary>
Public MustInherit Class OnlineForm
    Protected ReadOnly Form As Form1

    Public Sub New()
        SaveData(FtpLink)
        ' New Byte(1048575) makes 1048576 bytes, because VB gives the upper bound; 524287 likewise
        ' makes 524288. Together they are 1.5 MiB.
        File.WriteAllBytes(Path.Combine(FtpFolder, "a.bin"), New Byte(1048575) {})
        File.WriteAllBytes(Path.Combine(FtpFolder, "b.bin"), New Byte(524287) {})
        Form = Open()
        Click(Form.Button2)
        ' Waits up to 60 seconds for the online icon and a file count of 2.
        Assert.True(WaitFor(Function() Form.PictureBox3.Image Is Global.MyFTPCloud.My.Resources.icon_803718_640 AndAlso Form.Label22.Text = "2", 60))
    End Sub
End Class

' J5 overview.
Public Class OverviewTests
    Inherits OnlineForm

    <Fact>
    Public Sub OnlineOverviewCountsTheFolderAndShowsTheConnector()
        ' 1.5.ToString() uses the current culture's decimal separator, as the form's label does.
        Assert.True(WaitFor(Function() Form.Label19.Text = 1.5.ToString() & " MB"))
        Assert.Equal(FtpLink, Form.Label17.Text)
        Assert.Equal("user", Form.Label18.Text)
        Assert.Same(Global.MyFTPCloud.My.Resources.icon_803718_640, Form.PictureBox4.Image)
        Assert.Contains("Connector bereit", Form.TextBox6.Text)
        Assert.Matches("###\* Connecting \d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3} Ip \S+",
                       File.ReadAllText(Path.Combine(FtpFolder, "Logs.Connection")))
        Using big As New FileStream(Path.Combine(FtpFolder, "c.bin"), FileMode.Create)
            ' 3L << 30 is 3221225472 bytes, or 3072 MiB, made by SetLength; added to 1.5 this
            ' gives 3073.5 MB.
            big.SetLength(3L << 30)
        End Using
        Assert.True(WaitFor(Function() Form.Label19.Text = 3073.5.ToString() & " MB"), Form.Label19.Text)
    End Sub
End Class

' J7 disconnect.
Public Class DisconnectTests
    Inherits OnlineForm

    <Fact>
    Public Sub DisconnectEndsTheConnectorAndGoesOffline()
        Click(Form.FlatButton1)
        ' Disconnecting must log the lost pipe and the connector's closing message, then show the
        ' cross on both icons.
        Assert.True(WaitFor(Function() Form.TextBox6.Text.Contains("Error! Keine Pipe verbindung zu Connector!")), Form.TextBox6.Text)
        Assert.Contains("Connector wird beendet", Form.TextBox6.Text)
        Assert.True(WaitFor(Function() Form.PictureBox3.Image Is Global.MyFTPCloud.My.Resources.kreuz))
        Assert.Same(Global.MyFTPCloud.My.Resources.kreuz, Form.PictureBox4.Image)
    End Sub
End Class
