' J1 start and J2 first start: Form1 in a working folder without C:\MyFTP_Cloud, or with it but no saved data.
Public Class StartTests


    <Fact>
    Public Sub FirstStartMakesTheFolderAndDownloadsTheConnector()
        ' The working folder has no C:\MyFTP_Cloud, so opening the form must create it and
        ' download the connector, compared byte for byte.
        Dim form As Form1 = Open()
        Assert.True(Directory.Exists(Folder))
        Assert.Equal(File.ReadAllBytes(Connector), File.ReadAllBytes(Folder & "\MyFTPCloud_Connection.exe"))
        Close(form)
    End Sub

    <Fact>
    Public Sub StartWithTheFolderButNoSavedDataOpensTheWindow()
        ' The folder exists but holds no Data.Connections file.
        Directory.CreateDirectory(Folder)
        Dim form As Form1 = Open()
        Assert.True(form.Visible)
        Assert.Equal("Verbindung Starten", form.Button2.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub WindowOpensWithHeaderTabsAndControls()
        Dim form As Form1 = Open()
        Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
        Assert.Equal("MyFTPCLoud Manager", form.FormSkin1.Text)
        Assert.Equal({"Übersicht", "ControlPanel", "Verbindungs Einstellungen"},
                     form.FlatTabControl1.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        Assert.True(form.Button2.Visible)
        Assert.Equal("Verbindung Starten", form.Button2.Text)
        ' The third tab, Verbindungs Einstellungen, holds TextBox2.
        form.FlatTabControl1.SelectTab(2)
        ' The inner TextBox is FlatTextBox's only TextBox child; what is typed into it must come
        ' back through FlatTextBox.Text.
        Dim typed As TextBox = form.TextBox2.Controls.OfType(Of TextBox).Single()
        typed.Text = "user"
        Assert.Equal("user", form.TextBox2.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub DraggingTheHeaderMovesTheWindowAndTheBodyDoesNot()
        Dim form As Form1 = Open()
        Dim start As Point = form.Location
        ' A press at y 20 lies in the header, so a move of (30,25) moves the window by the same
        ' amount.
        Drag(form.FormSkin1, New Point(200, 20), New Point(230, 45))
        Assert.Equal(New Point(start.X + 30, start.Y + 25), form.Location)
        ' A press at y 300 lies below the 50 px header and starts no drag, so the window stays
        ' where it was.
        Drag(form.FormSkin1, New Point(200, 300), New Point(260, 340))
        Assert.Equal(New Point(start.X + 30, start.Y + 25), form.Location)
        Close(form)
    End Sub

    <Fact>
    Public Sub FlatCloseEndsTheProgram()
        Dim form As Form1 = Open()
        Click(form.FlatClose1)
        ' Either a disposed or a hidden form counts as closed; only the pipe is disposed here,
        ' since Close(form) is not used.
        Assert.True(WaitFor(Function() form.IsDisposed OrElse Not form.Visible, 10))
        form.Commandpipe.Dispose()
    End Sub

    ''' <summary>Presses, moves and releases the left button on the skin, as a drag does.</summary>
    Private Shared Sub Drag(skin As Control, from As Point, [to] As Point)
        ' Raise calls the skin's protected handlers directly, and there is a single move event, so
        ' the window moves once by the whole offset.
        Raise(skin, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, from.X, from.Y, 0))
        Raise(skin, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, [to].X, [to].Y, 0))
        Raise(skin, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, [to].X, [to].Y, 0))
    End Sub
End Class
