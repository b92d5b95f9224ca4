' J3 save connection data and J4 start connection without data, against the FTP server.
Public Class ConnectionDataTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own Form1 and its own
    ''' cleared settings.
    ''' </summary>
    Private ReadOnly Form As Form1

    Public Sub New()
        Form = Open()
        ' These four settings are cleared so that no test sees data saved by an earlier one.
        For Each name As String In {"Pfad", "benutzer", "Passwort", "FTPlink"}
            Settings(name) = ""
        Next
    End Sub

    ''' <summary>
    ''' The fields are filled in the order link, user, password, path; the file and the settings
    ''' keep them in the reverse order.
    ''' </summary>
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
        ' Data.Connections holds one value per line: Pfad, benutzer, Passwort, FTPlink.
        Assert.Equal({"/home/pfad", "user", "pass", FtpLink}, File.ReadAllLines(Folder & "\Data.Connections"))
        Assert.Equal({"/home/pfad", "user", "pass", FtpLink}, {Settings.Pfad, Settings.benutzer, Settings.Passwort, Settings.FTPlink})
        Close(Form)
    End Sub

    <Fact>
    Public Sub SavingWithAnEmptyFieldWritesNothing()
        ' Only the password is left empty, which is enough to refuse the save.
        Fill(FtpLink, "user", "", "/home/pfad")
        Assert.Equal("Fülle bitte alle Felder richtig aus!", AnswerMessageBox(Sub() Click(Form.Button3)))
        Assert.False(File.Exists(Folder & "\Data.Connections"))
        Close(Form)
    End Sub

    <Fact>
    Public Sub StartingWithoutDataAsksForIt()
        Assert.StartsWith("Du musst erst deine Verbindungsdaten angeben!", AnswerMessageBox(Sub() Click(Form.Button2)))
        ' After the message the first tab, Übersicht, is still selected.
        Assert.Equal(0, Form.FlatTabControl1.SelectedIndex)
        Close(Form)
    End Sub
End Class

' J4 with saved data: no connector in the folder, and the server down.
Public Class StartConnectionFailureTests

    <Fact>
    Public Sub StartingWithoutTheConnectorSaysItIsMissing()
        SaveData(FtpLink, withConnector:=False)
        Dim form As Form1 = Open()
        ' The server connection succeeds first, so the success line is in the log before the
        ' missing connector is reported.
        Assert.StartsWith("Connector Anwendung wurde nicht gefunden!", AnswerMessageBox(Sub() Click(form.Button2)))
        Assert.Contains("###--- Erfolgreich verbunden ---###", form.TextBox5.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub StartingWithTheServerDownFailsAfterTheTries()
        SaveData("ftp://127.0.0.1:9/")
        Dim form As Form1 = Open()
        Assert.StartsWith("Fehler beim Verbinden zum Server!", AnswerMessageBox(Sub() Click(form.Button2)))
        ' Failure is reported only after the hundredth try, and the connector is never started.
        Assert.Contains("Versuch  100", form.TextBox5.Text)
        Assert.DoesNotContain("Starte Connector Anwendung", form.TextBox5.Text)
        Close(form)
    End Sub
End Class
