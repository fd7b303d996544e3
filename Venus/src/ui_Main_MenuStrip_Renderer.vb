' Custom-paints menu item backgrounds, item text, separators and drop-down borders by overriding
' the professional renderer's hooks, which Windows Forms calls while painting a menu. Each item
' override first branches on whether the item sits on a drop-down or on the top-level strip, then
' on its pressed, selected, enabled and checked state. Drop-down items are painted from resource
' bitmaps at the item origin, while top-level items get flat fills and outlines. The class holds
' no fields: each call creates and releases its own pens, brushes and images, and each override
' discards any exception thrown while drawing.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.SystemIcons
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class ui_Main_MenuStrip_Renderer

    Inherits ToolStripProfessionalRenderer

    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
        Try
            If e.Item.IsOnDropDown Then
                ' The implicit conversion throws InvalidCastException for an item that is not a
                ' ToolStripMenuItem, and the outer Catch then leaves that item's background
                ' unpainted.
                Dim item As ToolStripMenuItem = e.Item
                Dim topLeft = New Point((Point.Empty.X + 2), Point.Empty.Y)
                Dim fillSize As Size = New Size((e.Item.Width - 4), e.Item.Size.Height)
                Dim rectangle As Rectangle = New Rectangle(topLeft, fillSize)
                Dim hoverColor As Color = Color.FromArgb(229, 229, 229)
                ' The outline is one pixel shorter than the fill because a 1-pixel DrawRectangle
                ' covers width+1 by height+1 pixels. For a 100x22 item, the fill is 96x22 from
                ' x=2, and the outline spans x 2 to 98 and y 0 to 21.
                Dim BorderBounds As Rectangle = New Rectangle(topLeft.X, topLeft.Y, (e.Item.Width - 4), (e.Item.Height - 1))
                Dim penborder As Pen = New Pen(Color.FromArgb(161, 161, 161), 1)
                If e.Item.Selected And e.Item.Enabled Then
                    Using backgroundBrush As New SolidBrush(hoverColor)
                        e.Graphics.FillRectangle(backgroundBrush, rectangle)
                    End Using
                    e.Graphics.DrawRectangle(penborder, BorderBounds)
                    If item.Checked Then
                        ' A checked item's overlay bitmap is drawn on top of the hover fill and
                        ' outline, anchored at the item origin.
                        Dim bmp As Image = My.Resources.menu_bar_subitem_focus_checked_bg
                        e.Graphics.DrawImage(bmp, Point.Empty)
                        bmp.Dispose()

                    End If
                Else
                    If e.Item.Enabled Then
                        Dim bmp As Image
                        If item.Checked Then
                            bmp = My.Resources.menu_bar_subitem_checked_bg
                        Else
                            bmp = My.Resources.menu_bar_subitem_bg

                        End If

                        e.Graphics.DrawImage(bmp, Point.Empty)
                        bmp.Dispose()
                    Else
                        ' Disabled items always get the plain background bitmap, whatever their
                        ' check state.
                        Dim bmp As Image
                        bmp = My.Resources.menu_bar_subitem_bg
                        e.Graphics.DrawImage(bmp, Point.Empty)
                        bmp.Dispose()
                    End If
                End If
                penborder.Dispose()
            Else
                ' Top-level fills are inset by one pixel on each side, so a 60-pixel-wide item is
                ' filled from x=1 with a width of 58.
                Dim topLeft = New Point((Point.Empty.X + 1), Point.Empty.Y)
                Dim fillSize As Size = New Size((e.Item.Width - 2), e.Item.Size.Height)
                Dim rectangle As Rectangle = New Rectangle(topLeft, fillSize)
                If (e.Item.Pressed) Then
                    Dim borderPen As Pen = New Pen(Color.FromArgb(128, 128, 128), 1)
                    Dim pressedColor As Color = Color.FromArgb(249, 249, 249)
                    Using pressedbrush As New SolidBrush(pressedColor)
                        e.Graphics.FillRectangle(pressedbrush, rectangle)
                    End Using
                    ' A pressed item gets lines on its left and right edges only, with no top or
                    ' bottom line.
                    e.Graphics.DrawLine(borderPen, 0, 0, 0, e.Item.Height)
                    e.Graphics.DrawLine(borderPen, e.Item.Width - 1, 0, e.Item.Width - 1, e.Item.Height)
                    borderPen.Dispose()
                ElseIf (e.Item.Selected And e.Item.Enabled) Then
                    Dim borderPen As Pen = New Pen(Color.FromArgb(190, 190, 190), 1)
                    Dim selectedColor As Color = Color.FromArgb(69, 69, 69)
                    Using selectedBrush As New SolidBrush(selectedColor)
                        e.Graphics.FillRectangle(selectedBrush, rectangle)
                    End Using
                    ' Width-1 and Height-1 keep the 1-pixel outline inside the item. An item that
                    ' is neither pressed nor selected gets no background from this method.
                    e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1))
                    borderPen.Dispose()
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnRenderItemText(ByVal e As System.Windows.Forms.ToolStripItemTextRenderEventArgs)
        Try
            If e.Item.IsOnDropDown Then
                If e.Item.Enabled Then
                    ' A selected item gets its own larger font, released after drawing.
                    Dim itemFont As Font = If(e.Item.Selected, New Font(e.Item.Font.FontFamily, e.Item.Font.SizeInPoints + 2, FontStyle.Regular, GraphicsUnit.Point), e.Item.Font)
                    ' Enabled drop-down text is dark gray (51,51,51) whether or not the item is
                    ' selected. It is drawn at x=38 regardless of which font is used.
                    Dim fc As Color = IIf(e.Item.Selected, Color.FromArgb(51, 51, 51), Color.FromArgb(51, 51, 51))
                    Using b As New SolidBrush(fc)
                        e.Graphics.DrawString(e.Item.Text, itemFont, b, 38, 0)
                    End Using
                    ' Only the font created above is disposed, because e.Item.Font belongs to the
                    ' item and is reused by later paints.
                    If e.Item.Selected Then itemFont.Dispose()
                Else
                    Dim fc As Color = Color.FromArgb(172, 168, 153)
                    Using b As New SolidBrush(fc)
                        e.Graphics.DrawString(e.Item.Text, e.Item.Font, b, 38, 0)
                    End Using
                End If
            Else
                If e.Item.Enabled Then
                    ' The text color contrasts with the fill painted by
                    ' OnRenderMenuItemBackground: dark text on the near-white pressed fill, and
                    ' white text otherwise, including on the dark selected fill.
                    Dim fc As Color = IIf(e.Item.Pressed, Color.FromArgb(51, 51, 51), Color.FromArgb(255, 255, 255))
                    Using b As New SolidBrush(fc)
                        ' The text is placed relative to the item's left padding, so a padding of
                        ' 10 draws it at x=5 and y=2.
                        e.Graphics.DrawString(e.Item.Text, e.Item.Font, b, e.Item.Padding.Left - 5, 2)
                    End Using
                Else
                    Dim fc As Color = Color.FromArgb(172, 168, 153)
                    Using b As New SolidBrush(fc)
                        e.Graphics.DrawString(e.Item.Text, e.Item.Font, b, e.Item.Padding.Left - 5, 2)
                    End Using
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The background bitmap is drawn 2 pixels left of the origin, then a black rule is drawn at
    ''' y=4 from x=34 to two pixels short of the item's width.
    ''' </summary>
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        Try
            Dim bmp As Image = My.Resources.menu_bar_subitem_bg
            e.Graphics.DrawImage(bmp, New Point(-2, 0))
            bmp.Dispose()
            e.Graphics.DrawLine(Pens.Black, 34, 4, e.Item.Size.Width - 2, 4)
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        ' Only drop-down borders are drawn. Because the base method is not called, the top-level
        ' strip gets no border at all.
        If e.ToolStrip.IsDropDown Then
            Try
                Dim ActualBorderColor As Color = Color.FromArgb(128, 128, 128)
                Using KeylineBrush As New SolidBrush(ActualBorderColor), borderPen As New Pen(ActualBorderColor, 1), innerLinePen As New Pen(Color.FromArgb(252, 252, 252), 1)
                    ' A near-white inner line sits one pixel inside the left edge and starts 2
                    ' pixels down.
                    e.Graphics.DrawLine(innerLinePen, e.AffectedBounds.X + 1, e.AffectedBounds.Y + 2, e.AffectedBounds.X + 1, e.AffectedBounds.Height)
                    e.Graphics.DrawLine(borderPen, e.AffectedBounds.X, e.AffectedBounds.Y, e.AffectedBounds.X, e.AffectedBounds.Height)
                    ' The bottom and right edges are drawn at Height-1 and Width-1 so that they
                    ' stay inside the affected bounds.
                    e.Graphics.DrawLine(borderPen, e.AffectedBounds.X, e.AffectedBounds.Height - 1, e.AffectedBounds.Width, e.AffectedBounds.Height - 1)
                    e.Graphics.DrawLine(borderPen, e.AffectedBounds.Width - 1, e.AffectedBounds.Y, e.AffectedBounds.Width - 1, e.AffectedBounds.Height)
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub


End Class
