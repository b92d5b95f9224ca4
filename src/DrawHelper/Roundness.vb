Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices

Namespace DrawHelper
Namespace Shapers
    Module Roundness
#Region "PUBLIC_METHODS"
        ''' <summary>
        ''' Return a GraphicsPath of object with rounded borders.
        ''' </summary>
        ''' <param name="R">Define the area where starts/draws the object.</param>
        ''' <param name="sharpness">Level of roundness of the borders.</param>
        ''' <param name="topLeft">Round the top left corner.</param>
        ''' <param name="topRight">Round the top right corner.</param>
        ''' <param name="bottomRight">Round the bottom right corner.</param>
        ''' <param name="bottomLeft">Round the bottom left corner.</param>
        <Extension>
        Public Function RoundRect(ByVal R As RectangleF,
                                  ByVal sharpness As Integer,
                                  Optional ByVal topLeft As Boolean = True,
                                  Optional ByVal topRight As Boolean = True,
                                  Optional ByVal bottomRight As Boolean = True,
                                  Optional ByVal bottomLeft As Boolean = True) As GraphicsPath

            ' The caller owns the returned path and must dispose it.
            Dim path As New GraphicsPath()
            Dim l As Single = R.Left
            Dim t As Single = R.Top
            Dim w As Single = R.Width
            Dim h As Single = R.Height

            ' Arc diameter: a sharpness of 5 gives 10 for a rounded corner and 5 for one that is
            ' not.
            Dim d As Single = sharpness << 1
            Dim tLeft As Single = If(topLeft, d, sharpness)
            Dim tRight As Single = If(topRight, d, sharpness)
            Dim bRight As Single = If(bottomRight, d, sharpness)
            Dim bLeft As Single = If(bottomLeft, d, sharpness)

            ' Arcs run clockwise from the top left, and each AddArc links to the previous arc's
            ' end with a straight line, so this order draws the top, right and bottom sides.
            path.StartFigure()
            path.AddArc(l, t, tLeft, tLeft, 180, 90)
            path.AddArc(l + w - tRight, t, tRight, tRight, 270, 90)
            path.AddArc(l + w - bRight, t + h - bRight, bRight, bRight, 0, 90)
            path.AddArc(l, t + h - bLeft, bLeft, bLeft, 90, 90)
            ' Adds the left side back to the first arc.
            path.CloseFigure()

            Return path
        End Function
#End Region

    End Module

End Namespace
End Namespace
