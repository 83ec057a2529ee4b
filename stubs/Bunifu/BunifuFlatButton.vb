' Stand-in for the third-party Bunifu UI control BunifuFlatButton (assembly Bunifu_UI), which no
' package registry serves. Only the members that the 4.2 formMain and formOptions Designers and code
' set or read are here. It paints its own back colour, icons and text: Normalcolor at rest,
' OnHovercolor and OnHoverTextColor under the mouse, Activecolor while selected, DisabledColor
' when disabled. A button with IsTab set becomes selected on click and unselects its IsTab siblings.
Namespace Bunifu.Framework.UI

    Public Class BunifuFlatButton
        Inherits Control

        Private hovering As Boolean = False
        Private selectedValue As Boolean = False

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Normalcolor As Color = Color.FromArgb(46, 139, 87)
        Public Property Activecolor As Color = Color.FromArgb(46, 139, 87)
        Public Property OnHovercolor As Color = Color.FromArgb(36, 129, 77)
        Public Property OnHoverTextColor As Color = Color.White
        Public Property Textcolor As Color = Color.White
        Public Property DisabledColor As Color = Color.Gray
        Public Property Iconcolor As Color = Color.Transparent
        Public Property Iconimage As Image
        Public Property Iconimage_Selected As Image
        Public Property Iconimage_right As Image
        Public Property Iconimage_right_Selected As Image
        Public Property IconMarginLeft As Integer
        Public Property IconMarginRight As Integer
        Public Property IconVisible As Boolean = True
        Public Property IconRightVisible As Boolean = True
        ''' <summary>Icon height in percent of the button height.</summary>
        Public Property IconZoom As Double = 90
        Public Property IconRightZoom As Double
        Public Property IsTab As Boolean
        Public Property BorderRadius As Integer
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property TextFont As Font = New Font("Microsoft Sans Serif", 9.75!)

        ''' <summary>The caption; the same text as Text.</summary>
        Public Property ButtonText As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Property selected As Boolean
            Get
                Return selectedValue
            End Get
            Set(value As Boolean)
                selectedValue = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            hovering = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            hovering = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            Invalidate()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If IsTab Then
                If Parent IsNot Nothing Then
                    For Each sibling In Parent.Controls
                        If TypeOf sibling Is BunifuFlatButton AndAlso sibling IsNot Me AndAlso CType(sibling, BunifuFlatButton).IsTab Then
                            CType(sibling, BunifuFlatButton).selected = False
                        End If
                    Next
                End If
                selected = True
            End If
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            Dim back As Color = Normalcolor
            Dim fore As Color = Textcolor
            If Not Enabled Then
                back = DisabledColor
            ElseIf hovering Then
                back = OnHovercolor
                fore = OnHoverTextColor
            ElseIf selectedValue Then
                back = Activecolor
            End If

            If Parent IsNot Nothing Then g.Clear(Parent.BackColor)
            Using brush As New SolidBrush(back)
                If BorderRadius > 0 Then
                    Dim r As Integer = Math.Min(BorderRadius * 2, Math.Min(Width, Height) - 1)
                    Using path As New Drawing2D.GraphicsPath
                        path.AddArc(0, 0, r, r, 180, 90)
                        path.AddArc(Width - r - 1, 0, r, r, 270, 90)
                        path.AddArc(Width - r - 1, Height - r - 1, r, r, 0, 90)
                        path.AddArc(0, Height - r - 1, r, r, 90, 90)
                        path.CloseFigure()
                        g.FillPath(brush, path)
                    End Using
                Else
                    g.FillRectangle(brush, ClientRectangle)
                End If
            End Using

            Dim left As Integer = IconMarginLeft
            Dim right As Integer = Width - IconMarginRight

            Dim icon As Image = IIf(selectedValue AndAlso Iconimage_Selected IsNot Nothing, Iconimage_Selected, Iconimage)
            If IconVisible AndAlso icon IsNot Nothing Then
                Dim side As Integer = CInt(Height * IconZoom / 100)
                If side > 0 Then
                    g.DrawImage(icon, New Rectangle(left + 2, (Height - side) \ 2, side, side))
                    left += side + 4
                End If
            End If

            Dim iconRight As Image = IIf(selectedValue AndAlso Iconimage_right_Selected IsNot Nothing, Iconimage_right_Selected, Iconimage_right)
            If IconRightVisible AndAlso iconRight IsNot Nothing Then
                Dim side As Integer = CInt(Height * IconRightZoom / 100)
                If side > 0 Then
                    right -= side + 2
                    g.DrawImage(iconRight, New Rectangle(right, (Height - side) \ 2, side, side))
                End If
            End If

            If Text <> "" AndAlso right > left Then
                Dim flags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis
                Select Case TextAlign
                    Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                        flags = flags Or TextFormatFlags.Top
                    Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                        flags = flags Or TextFormatFlags.Bottom
                    Case Else
                        flags = flags Or TextFormatFlags.VerticalCenter
                End Select
                Select Case TextAlign
                    Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                        flags = flags Or TextFormatFlags.HorizontalCenter
                    Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                        flags = flags Or TextFormatFlags.Right
                End Select
                TextRenderer.DrawText(g, Text, If(TextFont, Font), New Rectangle(left, 0, right - left, Height), fore, flags)
            End If
        End Sub
    End Class

End Namespace
