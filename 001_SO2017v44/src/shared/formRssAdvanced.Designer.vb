<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formRssAdvanced
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_rssKeywords = New System.Windows.Forms.Label()
        Me.lbl_elementToMatch = New System.Windows.Forms.Label()
        Me.tb_keywordsRss = New System.Windows.Forms.TextBox()
        Me.tb_elementToMatch = New System.Windows.Forms.TextBox()
        Me.lbl_rssNotKeywords = New System.Windows.Forms.Label()
        Me.tb_notKeywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_rssNameSpace = New System.Windows.Forms.Label()
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_elementsAndCommands = New System.Windows.Forms.Label()
        Me.tb_rssNameSpace = New System.Windows.Forms.TextBox()
        Me.rtb_elementsAndCommands = New System.Windows.Forms.RichTextBox()
        Me.tb_attributeToMatch = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.ckb_attributesRss = New System.Windows.Forms.CheckBox()
        Me.lbl_attributesAndCommands = New System.Windows.Forms.Label()
        Me.tb_rssNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.rtb_attributesAndCommands = New System.Windows.Forms.RichTextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.pnl_rssConfig = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pnl_rssConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_rssKeywords
        '
        Me.lbl_rssKeywords.AutoSize = True
        Me.lbl_rssKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssKeywords.Location = New System.Drawing.Point(3, 90)
        Me.lbl_rssKeywords.Name = "lbl_rssKeywords"
        Me.lbl_rssKeywords.Size = New System.Drawing.Size(61, 13)
        Me.lbl_rssKeywords.TabIndex = 21
        Me.lbl_rssKeywords.Text = "Keywords"
        '
        'lbl_elementToMatch
        '
        Me.lbl_elementToMatch.AutoSize = True
        Me.lbl_elementToMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementToMatch.Location = New System.Drawing.Point(3, 64)
        Me.lbl_elementToMatch.Name = "lbl_elementToMatch"
        Me.lbl_elementToMatch.Size = New System.Drawing.Size(105, 13)
        Me.lbl_elementToMatch.TabIndex = 20
        Me.lbl_elementToMatch.Text = "Element to match"
        '
        'tb_keywordsRss
        '
        Me.tb_keywordsRss.Location = New System.Drawing.Point(82, 87)
        Me.tb_keywordsRss.Name = "tb_keywordsRss"
        Me.tb_keywordsRss.Size = New System.Drawing.Size(216, 20)
        Me.tb_keywordsRss.TabIndex = 22
        '
        'tb_elementToMatch
        '
        Me.tb_elementToMatch.Location = New System.Drawing.Point(111, 61)
        Me.tb_elementToMatch.Name = "tb_elementToMatch"
        Me.tb_elementToMatch.Size = New System.Drawing.Size(186, 20)
        Me.tb_elementToMatch.TabIndex = 19
        '
        'lbl_rssNotKeywords
        '
        Me.lbl_rssNotKeywords.AutoSize = True
        Me.lbl_rssNotKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNotKeywords.Location = New System.Drawing.Point(3, 116)
        Me.lbl_rssNotKeywords.Name = "lbl_rssNotKeywords"
        Me.lbl_rssNotKeywords.Size = New System.Drawing.Size(85, 13)
        Me.lbl_rssNotKeywords.TabIndex = 24
        Me.lbl_rssNotKeywords.Text = "Not Keywords"
        '
        'tb_notKeywordsRss
        '
        Me.tb_notKeywordsRss.Location = New System.Drawing.Point(94, 113)
        Me.tb_notKeywordsRss.Name = "tb_notKeywordsRss"
        Me.tb_notKeywordsRss.Size = New System.Drawing.Size(203, 20)
        Me.tb_notKeywordsRss.TabIndex = 25
        '
        'lbl_rssNameSpace
        '
        Me.lbl_rssNameSpace.AutoSize = True
        Me.lbl_rssNameSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNameSpace.Location = New System.Drawing.Point(108, 141)
        Me.lbl_rssNameSpace.Name = "lbl_rssNameSpace"
        Me.lbl_rssNameSpace.Size = New System.Drawing.Size(75, 13)
        Me.lbl_rssNameSpace.TabIndex = 34
        Me.lbl_rssNameSpace.Text = "NameSpace"
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.AutoSize = True
        Me.ckb_showRssNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_showRssNotification.Location = New System.Drawing.Point(17, 34)
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Size = New System.Drawing.Size(280, 17)
        Me.ckb_showRssNotification.TabIndex = 18
        Me.ckb_showRssNotification.Text = "Show notification when one element is found"
        Me.ckb_showRssNotification.UseVisualStyleBackColor = True
        '
        'lbl_1
        '
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1.Location = New System.Drawing.Point(3, 164)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(149, 13)
        Me.lbl_1.TabIndex = 35
        Me.lbl_1.Text = "<rss version=""x.y"" xmlns:"
        '
        'lbl_elementsAndCommands
        '
        Me.lbl_elementsAndCommands.AutoSize = True
        Me.lbl_elementsAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementsAndCommands.Location = New System.Drawing.Point(66, 209)
        Me.lbl_elementsAndCommands.Name = "lbl_elementsAndCommands"
        Me.lbl_elementsAndCommands.Size = New System.Drawing.Size(190, 13)
        Me.lbl_elementsAndCommands.TabIndex = 26
        Me.lbl_elementsAndCommands.Text = "Elements to grab and commands"
        '
        'tb_rssNameSpace
        '
        Me.tb_rssNameSpace.Location = New System.Drawing.Point(158, 161)
        Me.tb_rssNameSpace.Name = "tb_rssNameSpace"
        Me.tb_rssNameSpace.Size = New System.Drawing.Size(139, 20)
        Me.tb_rssNameSpace.TabIndex = 36
        '
        'rtb_elementsAndCommands
        '
        Me.rtb_elementsAndCommands.Location = New System.Drawing.Point(6, 228)
        Me.rtb_elementsAndCommands.Name = "rtb_elementsAndCommands"
        Me.rtb_elementsAndCommands.Size = New System.Drawing.Size(291, 90)
        Me.rtb_elementsAndCommands.TabIndex = 31
        Me.rtb_elementsAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementNam" &
    "e;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'tb_attributeToMatch
        '
        Me.tb_attributeToMatch.Location = New System.Drawing.Point(94, 329)
        Me.tb_attributeToMatch.Name = "tb_attributeToMatch"
        Me.tb_attributeToMatch.Size = New System.Drawing.Size(203, 20)
        Me.tb_attributeToMatch.TabIndex = 28
        '
        'lbl_2
        '
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.Location = New System.Drawing.Point(3, 187)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(20, 13)
        Me.lbl_2.TabIndex = 37
        Me.lbl_2.Text = "="""
        '
        'ckb_attributesRss
        '
        Me.ckb_attributesRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attributesRss.Location = New System.Drawing.Point(6, 324)
        Me.ckb_attributesRss.Name = "ckb_attributesRss"
        Me.ckb_attributesRss.Size = New System.Drawing.Size(82, 30)
        Me.ckb_attributesRss.TabIndex = 27
        Me.ckb_attributesRss.Text = "Attributes"
        Me.ckb_attributesRss.UseVisualStyleBackColor = True
        '
        'lbl_attributesAndCommands
        '
        Me.lbl_attributesAndCommands.AutoSize = True
        Me.lbl_attributesAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_attributesAndCommands.Location = New System.Drawing.Point(66, 363)
        Me.lbl_attributesAndCommands.Name = "lbl_attributesAndCommands"
        Me.lbl_attributesAndCommands.Size = New System.Drawing.Size(193, 13)
        Me.lbl_attributesAndCommands.TabIndex = 29
        Me.lbl_attributesAndCommands.Text = "Attributes to grab and commands"
        '
        'tb_rssNameSpaceLink
        '
        Me.tb_rssNameSpaceLink.Location = New System.Drawing.Point(27, 184)
        Me.tb_rssNameSpaceLink.Name = "tb_rssNameSpaceLink"
        Me.tb_rssNameSpaceLink.Size = New System.Drawing.Size(247, 20)
        Me.tb_rssNameSpaceLink.TabIndex = 38
        '
        'rtb_attributesAndCommands
        '
        Me.rtb_attributesAndCommands.Location = New System.Drawing.Point(6, 384)
        Me.rtb_attributesAndCommands.Name = "rtb_attributesAndCommands"
        Me.rtb_attributesAndCommands.Size = New System.Drawing.Size(291, 90)
        Me.rtb_attributesAndCommands.TabIndex = 30
        Me.rtb_attributesAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementNam" &
    "e;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'lbl_3
        '
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.Location = New System.Drawing.Point(279, 187)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(20, 13)
        Me.lbl_3.TabIndex = 39
        Me.lbl_3.Text = """>"
        '
        'pnl_rssConfig
        '
        Me.pnl_rssConfig.Controls.Add(Me.Button2)
        Me.pnl_rssConfig.Controls.Add(Me.Button1)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_3)
        Me.pnl_rssConfig.Controls.Add(Me.rtb_attributesAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.tb_rssNameSpaceLink)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_attributesAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.ckb_attributesRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_2)
        Me.pnl_rssConfig.Controls.Add(Me.tb_attributeToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.rtb_elementsAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.tb_rssNameSpace)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_elementsAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_1)
        Me.pnl_rssConfig.Controls.Add(Me.ckb_showRssNotification)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssNameSpace)
        Me.pnl_rssConfig.Controls.Add(Me.tb_notKeywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssNotKeywords)
        Me.pnl_rssConfig.Controls.Add(Me.tb_elementToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.tb_keywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_elementToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssKeywords)
        Me.pnl_rssConfig.Location = New System.Drawing.Point(3, 2)
        Me.pnl_rssConfig.Name = "pnl_rssConfig"
        Me.pnl_rssConfig.Size = New System.Drawing.Size(313, 482)
        Me.pnl_rssConfig.TabIndex = 35
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(69, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Auto Fill"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(172, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "Update All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'formRssAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 490)
        Me.Controls.Add(Me.pnl_rssConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "formRssAdvanced"
        Me.Text = "formRssAdvanced"
        Me.pnl_rssConfig.ResumeLayout(False)
        Me.pnl_rssConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_rssKeywords As Label
    Friend WithEvents lbl_elementToMatch As Label
    Friend WithEvents tb_keywordsRss As TextBox
    Friend WithEvents tb_elementToMatch As TextBox
    Friend WithEvents lbl_rssNotKeywords As Label
    Friend WithEvents tb_notKeywordsRss As TextBox
    Friend WithEvents lbl_rssNameSpace As Label
    Friend WithEvents ckb_showRssNotification As CheckBox
    Friend WithEvents lbl_1 As Label
    Friend WithEvents lbl_elementsAndCommands As Label
    Friend WithEvents tb_rssNameSpace As TextBox
    Friend WithEvents rtb_elementsAndCommands As RichTextBox
    Friend WithEvents tb_attributeToMatch As TextBox
    Friend WithEvents lbl_2 As Label
    Friend WithEvents ckb_attributesRss As CheckBox
    Friend WithEvents lbl_attributesAndCommands As Label
    Friend WithEvents tb_rssNameSpaceLink As TextBox
    Friend WithEvents rtb_attributesAndCommands As RichTextBox
    Friend WithEvents lbl_3 As Label
    Friend WithEvents pnl_rssConfig As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
End Class
