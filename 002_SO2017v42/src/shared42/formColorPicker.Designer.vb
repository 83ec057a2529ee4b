<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formColorPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.flp_leftSideNormalColor = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.flp_flpFiltersNormalColor = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.flp_flpFiltersTextColor = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.flp_flpFiltersOnHoverColor = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.flp_flpFiltersOnHoverTextColor = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.flp_flpFiltersActiveColor = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.flp_tab_button_NormalColor = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.flp_tab_button_textColor = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.flp_tab_button_OnHoverColor = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.bt_saveTheme = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.flp_leftSideNormalColor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.flp_flpFiltersNormalColor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.flp_flpFiltersTextColor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.flp_flpFiltersOnHoverColor)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.flp_flpFiltersOnHoverTextColor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.flp_flpFiltersActiveColor)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 180)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Left Side"
        '
        'flp_leftSideNormalColor
        '
        Me.flp_leftSideNormalColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftSideNormalColor.Location = New System.Drawing.Point(145, 20)
        Me.flp_leftSideNormalColor.Name = "flp_leftSideNormalColor"
        Me.flp_leftSideNormalColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftSideNormalColor.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Backcolor:"
        '
        'flp_flpFiltersNormalColor
        '
        Me.flp_flpFiltersNormalColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_flpFiltersNormalColor.Location = New System.Drawing.Point(145, 45)
        Me.flp_flpFiltersNormalColor.Name = "flp_flpFiltersNormalColor"
        Me.flp_flpFiltersNormalColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_flpFiltersNormalColor.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Button Backcolor:"
        '
        'flp_flpFiltersTextColor
        '
        Me.flp_flpFiltersTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_flpFiltersTextColor.Location = New System.Drawing.Point(145, 70)
        Me.flp_flpFiltersTextColor.Name = "flp_flpFiltersTextColor"
        Me.flp_flpFiltersTextColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_flpFiltersTextColor.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Button Textcolor:"
        '
        'flp_flpFiltersOnHoverColor
        '
        Me.flp_flpFiltersOnHoverColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_flpFiltersOnHoverColor.Location = New System.Drawing.Point(145, 95)
        Me.flp_flpFiltersOnHoverColor.Name = "flp_flpFiltersOnHoverColor"
        Me.flp_flpFiltersOnHoverColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_flpFiltersOnHoverColor.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Button Hovercolor:"
        '
        'flp_flpFiltersOnHoverTextColor
        '
        Me.flp_flpFiltersOnHoverTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_flpFiltersOnHoverTextColor.Location = New System.Drawing.Point(145, 120)
        Me.flp_flpFiltersOnHoverTextColor.Name = "flp_flpFiltersOnHoverTextColor"
        Me.flp_flpFiltersOnHoverTextColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_flpFiltersOnHoverTextColor.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Button Hover Textcolor:"
        '
        'flp_flpFiltersActiveColor
        '
        Me.flp_flpFiltersActiveColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_flpFiltersActiveColor.Location = New System.Drawing.Point(145, 145)
        Me.flp_flpFiltersActiveColor.Name = "flp_flpFiltersActiveColor"
        Me.flp_flpFiltersActiveColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_flpFiltersActiveColor.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Button Presscolor:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.flp_tab_button_NormalColor)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.flp_tab_button_textColor)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.flp_tab_button_OnHoverColor)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(189, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 180)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Series Details"
        '
        'flp_tab_button_NormalColor
        '
        Me.flp_tab_button_NormalColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_tab_button_NormalColor.Location = New System.Drawing.Point(145, 20)
        Me.flp_tab_button_NormalColor.Name = "flp_tab_button_NormalColor"
        Me.flp_tab_button_NormalColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_tab_button_NormalColor.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Backcolor:"
        '
        'flp_tab_button_textColor
        '
        Me.flp_tab_button_textColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_tab_button_textColor.Location = New System.Drawing.Point(145, 45)
        Me.flp_tab_button_textColor.Name = "flp_tab_button_textColor"
        Me.flp_tab_button_textColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_tab_button_textColor.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Textcolor:"
        '
        'flp_tab_button_OnHoverColor
        '
        Me.flp_tab_button_OnHoverColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_tab_button_OnHoverColor.Location = New System.Drawing.Point(145, 70)
        Me.flp_tab_button_OnHoverColor.Name = "flp_tab_button_OnHoverColor"
        Me.flp_tab_button_OnHoverColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_tab_button_OnHoverColor.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Hovercolor:"
        '
        'bt_saveTheme
        '
        Me.bt_saveTheme.Location = New System.Drawing.Point(3, 189)
        Me.bt_saveTheme.Name = "bt_saveTheme"
        Me.bt_saveTheme.Size = New System.Drawing.Size(366, 23)
        Me.bt_saveTheme.TabIndex = 20
        Me.bt_saveTheme.Text = "Save Theme"
        Me.bt_saveTheme.UseVisualStyleBackColor = True
        '
        'formColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 215)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bt_saveTheme)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "formColorPicker"
        Me.Text = "Color picker"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents flp_leftSideNormalColor As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents flp_flpFiltersNormalColor As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents flp_flpFiltersTextColor As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents flp_flpFiltersOnHoverColor As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents flp_flpFiltersOnHoverTextColor As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents flp_flpFiltersActiveColor As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents flp_tab_button_NormalColor As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents flp_tab_button_textColor As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents flp_tab_button_OnHoverColor As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents bt_saveTheme As Button
End Class
