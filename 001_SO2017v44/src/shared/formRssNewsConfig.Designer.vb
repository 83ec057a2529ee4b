<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formRssNewsConfig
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
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.lbl_elementsAndCommands = New System.Windows.Forms.Label()
        Me.rtb_elementsAndCommands = New System.Windows.Forms.RichTextBox()
        Me.lbl_rssNameSpace = New System.Windows.Forms.Label()
        Me.tb_rssNameSpace = New System.Windows.Forms.TextBox()
        Me.tb_rssNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.lbl_rssChannel = New System.Windows.Forms.Label()
        Me.tb_rssChannel = New System.Windows.Forms.TextBox()
        Me.bt_rssNewsAutoFill = New System.Windows.Forms.Button()
        Me.bt_rssNewsSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.AutoSize = True
        Me.ckb_showRssNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_showRssNotification.Location = New System.Drawing.Point(12, 12)
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Size = New System.Drawing.Size(280, 17)
        Me.ckb_showRssNotification.TabIndex = 0
        Me.ckb_showRssNotification.Text = "Show notification when one element is found"
        Me.ckb_showRssNotification.UseVisualStyleBackColor = True
        '
        'lbl_elementsAndCommands
        '
        Me.lbl_elementsAndCommands.AutoSize = True
        Me.lbl_elementsAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementsAndCommands.Location = New System.Drawing.Point(9, 40)
        Me.lbl_elementsAndCommands.Name = "lbl_elementsAndCommands"
        Me.lbl_elementsAndCommands.Size = New System.Drawing.Size(150, 13)
        Me.lbl_elementsAndCommands.TabIndex = 1
        Me.lbl_elementsAndCommands.Text = "Elements and commands"
        '
        'rtb_elementsAndCommands
        '
        Me.rtb_elementsAndCommands.Location = New System.Drawing.Point(12, 58)
        Me.rtb_elementsAndCommands.Name = "rtb_elementsAndCommands"
        Me.rtb_elementsAndCommands.Size = New System.Drawing.Size(310, 110)
        Me.rtb_elementsAndCommands.TabIndex = 2
        Me.rtb_elementsAndCommands.Text = ""
        '
        'lbl_rssNameSpace
        '
        Me.lbl_rssNameSpace.AutoSize = True
        Me.lbl_rssNameSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNameSpace.Location = New System.Drawing.Point(9, 177)
        Me.lbl_rssNameSpace.Name = "lbl_rssNameSpace"
        Me.lbl_rssNameSpace.Size = New System.Drawing.Size(75, 13)
        Me.lbl_rssNameSpace.TabIndex = 3
        Me.lbl_rssNameSpace.Text = "NameSpace"
        '
        'tb_rssNameSpace
        '
        Me.tb_rssNameSpace.Location = New System.Drawing.Point(12, 195)
        Me.tb_rssNameSpace.Name = "tb_rssNameSpace"
        Me.tb_rssNameSpace.Size = New System.Drawing.Size(80, 20)
        Me.tb_rssNameSpace.TabIndex = 4
        '
        'tb_rssNameSpaceLink
        '
        Me.tb_rssNameSpaceLink.Location = New System.Drawing.Point(98, 195)
        Me.tb_rssNameSpaceLink.Name = "tb_rssNameSpaceLink"
        Me.tb_rssNameSpaceLink.Size = New System.Drawing.Size(224, 20)
        Me.tb_rssNameSpaceLink.TabIndex = 5
        '
        'lbl_rssChannel
        '
        Me.lbl_rssChannel.AutoSize = True
        Me.lbl_rssChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssChannel.Location = New System.Drawing.Point(9, 224)
        Me.lbl_rssChannel.Name = "lbl_rssChannel"
        Me.lbl_rssChannel.Size = New System.Drawing.Size(55, 13)
        Me.lbl_rssChannel.TabIndex = 6
        Me.lbl_rssChannel.Text = "Channel"
        '
        'tb_rssChannel
        '
        Me.tb_rssChannel.Location = New System.Drawing.Point(98, 221)
        Me.tb_rssChannel.Name = "tb_rssChannel"
        Me.tb_rssChannel.Size = New System.Drawing.Size(224, 20)
        Me.tb_rssChannel.TabIndex = 7
        '
        'bt_rssNewsAutoFill
        '
        Me.bt_rssNewsAutoFill.Location = New System.Drawing.Point(12, 251)
        Me.bt_rssNewsAutoFill.Name = "bt_rssNewsAutoFill"
        Me.bt_rssNewsAutoFill.Size = New System.Drawing.Size(150, 28)
        Me.bt_rssNewsAutoFill.TabIndex = 8
        Me.bt_rssNewsAutoFill.Text = "Auto Fill"
        Me.bt_rssNewsAutoFill.UseVisualStyleBackColor = True
        '
        'bt_rssNewsSave
        '
        Me.bt_rssNewsSave.Location = New System.Drawing.Point(172, 251)
        Me.bt_rssNewsSave.Name = "bt_rssNewsSave"
        Me.bt_rssNewsSave.Size = New System.Drawing.Size(150, 28)
        Me.bt_rssNewsSave.TabIndex = 9
        Me.bt_rssNewsSave.Text = "Save"
        Me.bt_rssNewsSave.UseVisualStyleBackColor = True
        '
        'formRssNewsConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 291)
        Me.Controls.Add(Me.ckb_showRssNotification)
        Me.Controls.Add(Me.lbl_elementsAndCommands)
        Me.Controls.Add(Me.rtb_elementsAndCommands)
        Me.Controls.Add(Me.lbl_rssNameSpace)
        Me.Controls.Add(Me.tb_rssNameSpace)
        Me.Controls.Add(Me.tb_rssNameSpaceLink)
        Me.Controls.Add(Me.lbl_rssChannel)
        Me.Controls.Add(Me.tb_rssChannel)
        Me.Controls.Add(Me.bt_rssNewsAutoFill)
        Me.Controls.Add(Me.bt_rssNewsSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "formRssNewsConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RSS news settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckb_showRssNotification As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_elementsAndCommands As System.Windows.Forms.Label
    Friend WithEvents rtb_elementsAndCommands As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_rssNameSpace As System.Windows.Forms.Label
    Friend WithEvents tb_rssNameSpace As System.Windows.Forms.TextBox
    Friend WithEvents tb_rssNameSpaceLink As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssChannel As System.Windows.Forms.Label
    Friend WithEvents tb_rssChannel As System.Windows.Forms.TextBox
    Friend WithEvents bt_rssNewsAutoFill As System.Windows.Forms.Button
    Friend WithEvents bt_rssNewsSave As System.Windows.Forms.Button
End Class
