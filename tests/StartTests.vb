' J1 start and J2 first start: Form1 in a working folder without C:\MyFTP_Cloud.
Public Class StartTests


    <Fact>
    Public Sub FirstStartMakesTheFolderAndDownloadsTheConnector()
        Dim form As Form1 = Open()
        Assert.True(Directory.Exists(Folder))
        Assert.Equal(File.ReadAllBytes(Connector), File.ReadAllBytes(Folder & "\MyFTPCloud_Connection.exe"))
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
        form.FlatTabControl1.SelectTab(2)
        Dim typed As TextBox = form.TextBox2.Controls.OfType(Of TextBox).Single()
        typed.Text = "user"
        Assert.Equal("user", form.TextBox2.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub DraggingTheHeaderMovesTheWindowAndTheBodyDoesNot()
        Dim form As Form1 = Open()
        Dim start As Point = form.Location
        Dim skin As New SkinMouse(form.FormSkin1)
        skin.Drag(New Point(200, 20), New Point(230, 45))
        Assert.Equal(New Point(start.X + 30, start.Y + 25), form.Location)
        skin.Drag(New Point(200, 300), New Point(260, 340))
        Assert.Equal(New Point(start.X + 30, start.Y + 25), form.Location)
        Close(form)
    End Sub

    <Fact>
    Public Sub FlatCloseEndsTheProgram()
        Dim form As Form1 = Open()
        Click(form.FlatClose1)
        Assert.True(WaitFor(Function() form.IsDisposed OrElse Not form.Visible, 10))
        form.Commandpipe.Dispose()
    End Sub

    ''' <summary>Presses, moves and releases the left button on the skin, as a drag does.</summary>
    Private Class SkinMouse
        Private ReadOnly Skin As Control

        Sub New(skin As Control)
            Me.Skin = skin
        End Sub

        Sub Drag(from As Point, [to] As Point)
            Raise("OnMouseDown", from)
            Raise("OnMouseMove", [to])
            Raise("OnMouseUp", [to])
        End Sub

        Private Sub Raise(name As String, at As Point)
            Skin.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(Skin, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
        End Sub
    End Class
End Class
