' J3 save connection data and J4 start connection, against the FTP server; no connector is joined.
Public Class ConnectionDataTests
    Private ReadOnly Form As Form1

    Public Sub New()
        Form = Open()
        For Each name As String In {"Pfad", "benutzer", "Passwort", "FTPlink"}
            Settings(name) = ""
        Next
    End Sub

    Private Sub Fill(link As String, user As String, password As String, pfad As String)
        Form.TextBox1.Text = link
        Form.TextBox2.Text = user
        Form.TextBox3.Text = password
        Form.TextBox4.Text = pfad
    End Sub

    <Fact>
    Public Sub SavingWritesDataConnectionsAndTheSettings()
        Fill(FtpLink, "user", "pass", "/home/pfad")
        Assert.Equal("Daten wurden erfolgreich geupdatet!", AnswerMessageBox(Sub() Click(Form.Button3)))
        Assert.Equal({"/home/pfad", "user", "pass", FtpLink}, File.ReadAllLines(Folder & "\Data.Connections"))
        Assert.Equal({"/home/pfad", "user", "pass", FtpLink}, {Settings.Pfad, Settings.benutzer, Settings.Passwort, Settings.FTPlink})
        Close(Form)
    End Sub

    <Fact>
    Public Sub SavingWithAnEmptyFieldWritesNothing()
        Fill(FtpLink, "user", "", "/home/pfad")
        Assert.Equal("Fülle bitte alle Felder richtig aus!", AnswerMessageBox(Sub() Click(Form.Button3)))
        Assert.False(File.Exists(Folder & "\Data.Connections"))
        Close(Form)
    End Sub

    <Fact>
    Public Sub StartingWithoutDataAsksForIt()
        Assert.StartsWith("Du musst erst deine Verbindungsdaten angeben!", AnswerMessageBox(Sub() Click(Form.Button2)))
        Assert.Equal(0, Form.FlatTabControl1.SelectedIndex)
        Close(Form)
    End Sub

    <Fact>
    Public Sub StartingAppendsTheConnectingEntryAndStartsTheConnector()
        File.WriteAllText(Path.Combine(FtpFolder, "Logs.Connection"), "earlier")
        Fill(FtpLink, "user", "pass", "/home/pfad")
        AnswerMessageBox(Sub() Click(Form.Button3))
        Click(Form.Button2)
        Assert.Equal(1, Form.FlatTabControl1.SelectedIndex)
        Assert.True(WaitFor(Function() Form.TextBox6.Text.Contains("###--- Erfolgreich verbunden ---###")))
        Assert.Matches("^earlier ###\* Connecting \d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3} Ip \S+$",
                       File.ReadAllText(Path.Combine(FtpFolder, "Logs.Connection")))
        Assert.True(WaitFor(Function() Form.TextBox5.Text.Contains("Starte Connector Anwendung")))
    End Sub
End Class
