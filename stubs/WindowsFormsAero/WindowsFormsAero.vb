' Stand-in for the WindowsFormsAero control library, which no package registry serves.
' It holds only the two controls ZalvaTix uses: LabeledDivider and HorizontalPanel.
Imports System.Drawing
Imports System.Windows.Forms

Namespace WindowsFormsAero

    ''' <summary>
    ''' A caption (its Text) followed by a horizontal line to the right edge.
    ''' </summary>
    Public Class LabeledDivider
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim size As Size = TextRenderer.MeasureText(e.Graphics, Text, Font)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Point(0, 0), ForeColor)
            Dim y As Integer = size.Height \ 2
            Dim x As Integer = size.Width + 4
            If x < Width Then e.Graphics.DrawLine(SystemPens.ControlDark, x, y, Width - 1, y)
        End Sub
    End Class

    ''' <summary>
    ''' A panel that sets its child controls side by side in one row.
    ''' </summary>
    Public Class HorizontalPanel
        Inherits Panel

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim x As Integer = Padding.Left
            For Each child As Control In Controls
                If child.Visible Then
                    child.Location = New Point(x + child.Margin.Left, (Height - child.Height) \ 2)
                    x += child.Margin.Left + child.Width + child.Margin.Right
                End If
            Next
        End Sub
    End Class

End Namespace
