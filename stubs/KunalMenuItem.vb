' Stand-in for UltimateMenus' KunalMenuItem, a third-party owner-drawn menu item that cannot be had
' here. The designer's style settings are kept as plain values; as an owner-drawn item it draws its
' text, its image, a check mark, a separator, the highlight of a selected item and the grey of a
' disabled one. (Mono calls OnDrawItem only, not OnMeasureItem.)

Namespace UltimateMenus

    Public Class KunalMenuItem
        Inherits MenuItem

        Public Enum CheckedMenuStyles
            Standard
        End Enum

        Public Enum HighLightColorDrawStyle
            Solid
        End Enum

        Public Enum MenuBarFillStyles
            Solid
        End Enum

        Public Enum PreDefinedHighLightColors
            None
        End Enum

        Public Enum PreDefinedGrHighLightColors
            None
        End Enum

        Public Enum PreDefinedSideBarGradientColors
            None
        End Enum

        Public Enum SideBarDrawStyle
            None
        End Enum

        Public Property Image As Image
        Public Property ImageIndex As Integer
        Public Property CheckedImageIndex As Integer
        Public Property CheckedMenuItemBackColor As Color
        Public Property CheckedMenuItemBorderColor As Color
        Public Property CheckedMenuItemDisabledBackColor As Color
        Public Property CheckedMenuItemIconShadowColor As Color
        Public Property CheckedMenuItemStyle As CheckedMenuStyles
        Public Property CheckedMenuItemTickMarkColor As Color
        Public Property FillMenuBarItem As Boolean
        Public Property HighLightForeColor As Color
        Public Property HighLightScheme As HighLightColorDrawStyle
        Public Property HiliteGradientColor1 As Color
        Public Property HiliteGradientColor2 As Color
        Public Property HiLiteGradientStyle As LinearGradientMode
        Public Property IconShadowColor As Color
        Public Property MakeCheckedMenuItemIconTransparent As Boolean
        Public Property MakeTransparentIcon As Boolean
        Public Property MenuBarItemBorderColor As Color
        Public Property MenuBarItemFillColor As Color
        Public Property MenuBarItemFillingStyle As MenuBarFillStyles
        Public Property MenuBarItemGradientColor1 As Color
        Public Property MenuBarItemGradientColor2 As Color
        Public Property MenuBarItemGradientStyle As LinearGradientMode
        Public Property PreDefinedHiLiteColors As PreDefinedHighLightColors
        Public Property PreDefinedHiLiteGradientColors As PreDefinedGrHighLightColors
        Public Property PreDefinedSideBarGradientColour As PreDefinedSideBarGradientColors
        Public Property ShowBorderAroundMenuBar As Boolean
        Public Property ShowHiliteOverSideBar As Boolean
        Public Property ShowShadowUnderMenuBar As Boolean
        Public Property SideBarGradientStyle As LinearGradientMode
        Public Property SideBarStyle As SideBarDrawStyle

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = e.Bounds
            Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            g.FillRectangle(SystemBrushes.Menu, r)
            If Text = "-" Then
                g.DrawLine(SystemPens.ControlDark, r.Left + 2, r.Top + r.Height \ 2, r.Right - 2, r.Top + r.Height \ 2)
                Return
            End If
            If selected AndAlso Enabled Then g.FillRectangle(SystemBrushes.Highlight, r)
            Dim iconBox As New Rectangle(r.Left + 2, r.Top + (r.Height - 16) \ 2, 16, 16)
            If Checked Then
                ControlPaint.DrawMenuGlyph(g, iconBox, If(RadioCheck, MenuGlyph.Bullet, MenuGlyph.Checkmark))
            ElseIf Not Image Is Nothing Then
                g.DrawImage(Image, iconBox)
            End If
            Dim textColor As Color = SystemColors.MenuText
            If Not Enabled Then
                textColor = SystemColors.GrayText
            ElseIf selected Then
                textColor = HighLightForeColor
            End If
            Dim textBox As New Rectangle(iconBox.Right + 6, r.Top, r.Width - iconBox.Right - 6, r.Height)
            TextRenderer.DrawText(g, Text.Replace("&", ""), SystemInformation.MenuFont, textBox, textColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub
    End Class
End Namespace
