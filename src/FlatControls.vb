Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

' The flat controls that Form1 is built of: all of them draw themselves and allow a Transparent BackColor.

''' <summary>
''' A flat control that the mouse hovers and presses: BaseColor, TextColor and the MouseState that
''' FlatButton, FlatClose and FlatMini draw with.
''' </summary>
Public MustInherit Class FlatMouseControl
    Inherits Control

    ''' <summary>
    ''' Written only through SetState by the four mouse overrides; FlatMouseControl's StateColor
    ''' reads it, and the subclasses read it in OnPaint, as FlatClose does when it tests it against
    ''' None directly.
    ''' </summary>
    Friend State As MouseState = MouseState.None
    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property TextColor As Color = Color.FromArgb(243, 243, 243)

    Protected Sub New()
        ' With UserPaint and AllPaintingInWmPaint the control is drawn only by OnPaint,
        ' ResizeRedraw repaints the whole control on every size change, and
        ' SupportsTransparentBackColor lets BackColor be set to Color.Transparent.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Cursor = Cursors.Hand
    End Sub

    Private Sub SetState(value As MouseState)
        State = value
        ' The new state must be drawn, so the control is invalidated; without this the colour
        ' would change only on some later, unrelated repaint.
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        SetState(MouseState.Over)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        SetState(MouseState.None)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        SetState(MouseState.Down)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Releasing goes back to Over rather than None because the pointer is taken to be still on
        ' the control; a later OnMouseLeave brings it to None.
        SetState(MouseState.Over)
    End Sub

    ''' <summary>BaseColor, lighter while the mouse is over, darker while it presses.</summary>
    Protected Function StateColor() As Color
        ' Over lightens BaseColor and Down darkens it; None and any other value give BaseColor
        ' unchanged.
        Select Case State
            Case MouseState.Over
                Return ControlPaint.Light(BaseColor, 0.3F)
            Case MouseState.Down
                Return ControlPaint.Dark(BaseColor, 0.1F)
            Case Else
                Return BaseColor
        End Select
    End Function
End Class

''' <summary>A flat button: BaseColor with centred text in TextColor, its corners rounded when Rounded is set.</summary>
Public Class FlatButton
    Inherits FlatMouseControl

    Public Property Rounded As Boolean = False

    Public Sub New()
        ' Default size and font are set here; values set in the designer are applied after the
        ' constructor and replace them.
        Size = New Size(106, 32)
        Font = New Font("Segoe UI", 12)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.HighQuality
        g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
        ' One pixel is taken off the width and height so the right and bottom edges fall inside
        ' the control: at the default 106 x 32 the area is 0,0,105,31.
        Dim area As New Rectangle(0, 0, Width - 1, Height - 1)
        Using fill As New SolidBrush(StateColor())
            If Rounded Then
                Using path As GraphicsPath = DrawHelper.Shapers.RoundRect(area, 6)
                    g.FillPath(fill, path)
                End Using
            Else
                g.FillRectangle(fill, area)
            End If
        End Using
        ' Drawn after the fill so the text lies on top of it, centred both ways in the same area
        ' as the fill.
        TextRenderer.DrawText(g, Text, Font, area, TextColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class

''' <summary>The window's close button: a cross in TextColor on BaseColor.</summary>
Public Class FlatClose
    Inherits FlatMouseControl

    Public Sub New()
        Size = New Size(18, 18)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Unlike StateColor, both Over and Down give the same fixed red (168, 35, 35), so pressing
        ' looks the same as hovering.
        e.Graphics.Clear(If(State = MouseState.None, BaseColor, Color.FromArgb(168, 35, 35)))
        Using pen As New Pen(TextColor, 2)
            ' Two diagonals inset 4 px on each side: at 18 x 18 they run from (4,4) to (13,13) and
            ' from (13,4) to (4,13), crossing at the centre.
            e.Graphics.DrawLine(pen, 4, 4, Width - 5, Height - 5)
            e.Graphics.DrawLine(pen, Width - 5, 4, 4, Height - 5)
        End Using
    End Sub
End Class

''' <summary>The window's minimize button: a bar in TextColor on BaseColor.</summary>
Public Class FlatMini
    Inherits FlatMouseControl

    Public Sub New()
        Size = New Size(18, 18)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Uses StateColor, so hover lightens and press darkens, unlike FlatClose.
        e.Graphics.Clear(StateColor())
        Using pen As New Pen(TextColor, 2)
            ' One horizontal bar 6 px above the bottom edge: at 18 x 18 it runs from x 4 to x 13
            ' at y 12.
            e.Graphics.DrawLine(pen, 4, Height - 6, Width - 5, Height - 6)
        End Using
    End Sub
End Class

''' <summary>
''' A flat text box: a TextBox without border inside a drawn frame; what the user types is Text.
''' </summary>
<DefaultEvent("TextChanged")>
Public Class FlatTextBox
    Inherits Control

    ''' <summary>
    ''' The inner TextBox does all the editing and the outer control only paints the frame;
    ''' WithEvents lets Box_TextChanged handle its TextChanged.
    ''' </summary>
    Private WithEvents Box As New TextBox
    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property BorderColor As Color = Color.FromArgb(0, 170, 220)

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Box.BorderStyle = BorderStyle.None
        ' BaseColor is copied into the box only once, here; setting BaseColor later changes only
        ' the painted area around the box.
        Box.BackColor = BaseColor
        Box.ForeColor = Color.FromArgb(192, 192, 192)
        Box.Font = New Font("Segoe UI", 10)
        ' The box is added before Size is set, so the OnResize raised by the size change calls
        ' PlaceBox on it: at 135 x 29 it goes to (8,5) with width 119.
        Controls.Add(Box)
        Size = New Size(135, 29)
    End Sub

    ''' <summary>
    ''' Text is read from and written to the inner box, so it always holds what the user typed.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return Box.Text
        End Get
        Set(value As String)
            Box.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return Box.MaxLength
        End Get
        Set(value As Integer)
            Box.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return Box.Multiline
        End Get
        Set(value As Boolean)
            Box.Multiline = value
            ' The box is placed again because PlaceBox sets its height only when it is multiline;
            ' a single-line TextBox takes its height from its font.
            PlaceBox()
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return Box.ReadOnly
        End Get
        Set(value As Boolean)
            Box.ReadOnly = value
        End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
        Get
            Return Box.TextAlign
        End Get
        Set(value As HorizontalAlignment)
            Box.TextAlign = value
        End Set
    End Property

    Public Property TextColor As Color
        Get
            Return Box.ForeColor
        End Get
        Set(value As Color)
            Box.ForeColor = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return Box.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            Box.UseSystemPasswordChar = value
        End Set
    End Property

    Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
        ' Raised again as this control's own TextChanged, the default event, so handlers attached
        ' to FlatTextBox see every change the user types.
        OnTextChanged(e)
    End Sub

    Private Sub PlaceBox()
        Box.Location = New Point(8, 5)
        ' Margins of 8 px on each side and 5 px at the top: width 135 gives 119, and a multiline
        ' height of 29 gives 18.
        Box.Width = Width - 16
        If Multiline Then Box.Height = Height - 11
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        PlaceBox()
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' A click on the margin around the inner box moves focus into it.
        Box.Focus()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(BaseColor)
        ' The frame is drawn in BorderColor only while the inner box has focus, otherwise in grey
        ' (70, 70, 70).
        Using pen As New Pen(If(Box.Focused, BorderColor, Color.FromArgb(70, 70, 70)))
            e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class

''' <summary>
''' The skin of the borderless window: fills it, draws the header with the title in HeaderColor, the body
''' in BaseColor and a frame in BorderColor. Dragging the header moves the window; with HeaderMaximize a
''' double click on it maximizes or restores the window.
''' </summary>
Public Class FormSkin
    Inherits ContainerControl

    ''' <summary>
    ''' The same 50 px sets the painted header and the area where dragging and double-clicking work,
    ''' so changing it moves both.
    ''' </summary>
    Private Const HeaderHeight As Integer = 50
    ''' <summary>
    ''' Press position in the skin's own coordinates; later moves are measured against it.
    ''' </summary>
    Private DragStart As Point
    Private Dragging As Boolean
    Public Property BaseColor As Color = Color.FromArgb(60, 70, 73)
    Public Property BorderColor As Color = Color.FromArgb(53, 58, 60)
    Public Property FlatColor As Color = Color.FromArgb(35, 168, 109)
    Public Property HeaderColor As Color = Color.FromArgb(45, 47, 49)
    Public Property HeaderMaximize As Boolean = False

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Font = New Font("Segoe UI", 12)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Only a left press in the top 50 px starts a drag: a press at y 20 does, a press at y 300
        ' does not.
        If e.Button = MouseButtons.Left AndAlso e.Y < HeaderHeight Then
            Dragging = True
            DragStart = e.Location
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim form As Form = FindForm()
        ' FindForm is Nothing when the skin is not on a form, and a maximized or minimized window
        ' is never moved.
        If Dragging AndAlso form IsNot Nothing AndAlso form.WindowState = FormWindowState.Normal Then
            ' The skin moves with the form, so DragStart stays valid and each move adds only the
            ' new offset: a press at (200,20) and a move to (230,45) shift the form by (30,25).
            form.Location = New Point(form.Left + e.X - DragStart.X, form.Top + e.Y - DragStart.Y)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Any button release ends the drag, even one pressed outside the header.
        Dragging = False
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        Dim form As Form = FindForm()
        If HeaderMaximize AndAlso e.Y < HeaderHeight AndAlso form IsNot Nothing Then
            ' Maximized goes back to Normal; every other state, Minimized included, becomes
            ' Maximized.
            form.WindowState = If(form.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(BaseColor)
        ' Order matters: the body is cleared first, then the header and accent bar are filled, and
        ' the frame goes last so it stays visible over the header.
        Using header As New SolidBrush(HeaderColor), accent As New SolidBrush(FlatColor), border As New Pen(BorderColor)
            g.FillRectangle(header, 0, 0, Width, HeaderHeight)
            ' Accent bar 4 px wide at x 8; its height is 50 - 32 = 18 starting at y 16, leaving 16
            ' px above and below.
            g.FillRectangle(accent, 8, 16, 4, HeaderHeight - 32)
            g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
        End Using
        ' The title begins at x 20, right of the accent bar, and is 80 px narrower than the skin;
        ' its near-white colour is fixed, not a property.
        TextRenderer.DrawText(g, Text, Font, New Rectangle(20, 0, Width - 80, HeaderHeight), Color.FromArgb(243, 243, 243),
                              TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
    End Sub
End Class

''' <summary>A TabControl whose tab strip is drawn flat: tabs in BaseColor, the selected one in ActiveColor.</summary>
Public Class FlatTabControl
    Inherits TabControl

    Public Property BaseColor As Color = Color.FromArgb(60, 70, 73)
    Public Property ActiveColor As Color = Color.FromArgb(35, 168, 109)

    Public Sub New()
        ' UserPaint on a TabControl replaces the native drawing of the tabs with OnPaint below.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.ResizeRedraw, True)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' The whole control is cleared in BaseColor, page area included; the TabPages paint their
        ' own bounds over it.
        e.Graphics.Clear(BaseColor)
        For i As Integer = 0 To TabCount - 1
            ' GetTabRect supplies the native layout's rectangle for tab i; only its colours and
            ' text are custom.
            Dim tab As Rectangle = GetTabRect(i)
            ' The selected tab is filled in ActiveColor and the rest in BaseColor; with no tabs
            ' the loop body never runs.
            Using fill As New SolidBrush(If(i = SelectedIndex, ActiveColor, BaseColor))
                e.Graphics.FillRectangle(fill, tab)
            End Using
            TextRenderer.DrawText(e.Graphics, TabPages(i).Text, Font, tab, Color.FromArgb(243, 243, 243),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Next
    End Sub
End Class
