' Repaints menu image margins, tool strip backgrounds and button states with gradient and solid
' fills whose colors are read from clsColors. Each override first lets the base renderer draw and
' then paints over its result. Every call creates its own brushes and pens and disposes of them in
' a Finally block, so the GDI objects are released even if a fill throws.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class MyRenderer
    Inherits ToolStripProfessionalRenderer

#Region "Render Menu Background"
    ''' <summary>
    ''' Fills the whole strip background first, then the margin gradient, then a divider line and a
    ''' white line beside it. The border is drawn last so that none of the earlier fills covers it.
    ''' </summary>
    Protected Overrides Sub OnRenderImageMargin(ByVal e As ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)
        Dim g As Graphics = e.Graphics
        ' background
        Dim imageMarginBrush As New LinearGradientBrush(e.AffectedBounds, clsColors.clrImageMarginWhite, clsColors.clrImageMarginBlue, LinearGradientMode.Horizontal)

        Dim imageMarginLineBrush As New SolidBrush(clsColors.clrImageMarginLine)

        Dim imageMarginWhite As New SolidBrush(Color.White)

        ' Both lines sit just past the margin. For example, a 24-pixel margin puts the divider at
        ' x 24 and the white line at x 25, each starting at y 2.
        Dim rctLine As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim rctWhite As New Rectangle((e.AffectedBounds.Width + 1), 2, 1, e.AffectedBounds.Height)

        Dim SubMenu_BG_Brush As New SolidBrush(clsColors.clrSubmenuBG)
        Dim rectBackground As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)

        Dim rctBorderPen As New Pen(clsColors.clrMenuBorder)
        ' draw border
        Dim rctBorder As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        Try
            g.FillRectangle(SubMenu_BG_Brush, rectBackground)
            g.FillRectangle(imageMarginBrush, e.AffectedBounds)
            g.FillRectangle(imageMarginLineBrush, rctLine)
            g.FillRectangle(imageMarginWhite, rctWhite)
            g.DrawRectangle(rctBorderPen, rctBorder)

        Finally
            imageMarginLineBrush.Dispose()
            imageMarginWhite.Dispose()
            rctBorderPen.Dispose()
            SubMenu_BG_Brush.Dispose()
            imageMarginBrush.Dispose()
        End Try

    End Sub

#End Region

    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        Dim g As Graphics = e.Graphics
        Dim Main_Back As New LinearGradientBrush(e.AffectedBounds, clsColors.clrVerBG_White, clsColors.clrVerBG_GrayBlue, LinearGradientMode.Vertical)
        ' The shade line is one pixel tall on the second-to-last row. For example, a strip 25
        ' pixels high gets the line at y 23.
        Dim rctShadeLine As New Rectangle(0, e.ToolStrip.Height - 2, e.ToolStrip.Width, 1)
        Dim ShadeLineBrush As New SolidBrush(clsColors.clrVerBG_Shadow)

        Try
            g.FillRectangle(Main_Back, e.AffectedBounds)
            g.FillRectangle(ShadeLineBrush, rctShadeLine)
        Finally
            Main_Back.Dispose()
            ShadeLineBrush.Dispose()
        End Try
    End Sub

    Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderButtonBackground(e)

        ' Selected or checked buttons get a border fill with a vertical gradient drawn over it.
        If e.Item.Selected = True Or CType(e.Item, ToolStripButton).Checked = True Then
            ' For a 23-pixel item, the border fill covers x 0 to 21 and the gradient covers x 1 to
            ' 21. Only column 0 and row 0 keep the border color.
            Dim rectButtonBorder As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            Dim rectBackground As New Rectangle(1, 1, e.Item.Width - 2, e.Item.Height - 2)

            Dim btnGradBrush As New LinearGradientBrush(rectBackground, clsColors.clrToolstripBtnGrad_White, clsColors.clrToolstripBtnGrad_Blue, LinearGradientMode.Vertical)

            Dim btnBorderBrush As New SolidBrush(clsColors.clrToolstripBtn_Border)

            Try
                e.Graphics.FillRectangle(btnBorderBrush, rectButtonBorder)
                e.Graphics.FillRectangle(btnGradBrush, rectBackground)
            Finally
                btnBorderBrush.Dispose()
                btnGradBrush.Dispose()
            End Try
        End If

        ' This is tested separately from the block above, so a pressed item that is also selected
        ' is painted twice, and the pressed gradient ends on top.
        If e.Item.Pressed Then
            Dim rectButtonBorder As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            Dim rectBackground As New Rectangle(1, 1, e.Item.Width - 2, e.Item.Height - 2)

            Dim btnGradBrush As New LinearGradientBrush(rectBackground, clsColors.clrToolstripBtnGrad_White_Pressed, clsColors.clrToolstripBtnGrad_Blue_Pressed, LinearGradientMode.Vertical)

            Dim btnBorderBrush As New SolidBrush(clsColors.clrToolstripBtn_Border)

            Try
                e.Graphics.FillRectangle(btnBorderBrush, rectButtonBorder)
                e.Graphics.FillRectangle(btnGradBrush, rectBackground)
            Finally
                btnBorderBrush.Dispose()
                btnGradBrush.Dispose()
            End Try
        End If
    End Sub
End Class
