<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_serieConfig
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnl_rssConfig = New System.Windows.Forms.Panel()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_SaveSerieRSS = New System.Windows.Forms.Label()
        Me.rtb_attributesAndCommands = New System.Windows.Forms.RichTextBox()
        Me.tb_rssNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.lbl_attributesAndCommands = New System.Windows.Forms.Label()
        Me.ckb_attributesRss = New System.Windows.Forms.CheckBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.tb_attributeToMatch = New System.Windows.Forms.TextBox()
        Me.rtb_elementsAndCommands = New System.Windows.Forms.RichTextBox()
        Me.tb_rssNameSpace = New System.Windows.Forms.TextBox()
        Me.lbl_elementsAndCommands = New System.Windows.Forms.Label()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.lbl_rssNameSpace = New System.Windows.Forms.Label()
        Me.tb_notKeywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_rssNotKeywords = New System.Windows.Forms.Label()
        Me.tb_elementToMatch = New System.Windows.Forms.TextBox()
        Me.tb_keywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_elementToMatch = New System.Windows.Forms.Label()
        Me.lbl_rssKeywords = New System.Windows.Forms.Label()
        Me.ckb_serieArchived = New System.Windows.Forms.CheckBox()
        Me.ckb_followRss = New System.Windows.Forms.CheckBox()
        Me.lbl_editSeriePath = New System.Windows.Forms.Label()
        Me.lbl_editLink1 = New System.Windows.Forms.Label()
        Me.lbl_editLink2 = New System.Windows.Forms.Label()
        Me.rtb_serieComments = New System.Windows.Forms.RichTextBox()
        Me.lbl_serieComments = New System.Windows.Forms.Label()
        Me.lbl_saveComments = New System.Windows.Forms.Label()
        Me.pnl_rssConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_rssConfig
        '
        Me.pnl_rssConfig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_rssConfig.Controls.Add(Me.lbl_3)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_SaveSerieRSS)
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
        Me.pnl_rssConfig.Location = New System.Drawing.Point(178, 46)
        Me.pnl_rssConfig.Name = "pnl_rssConfig"
        Me.pnl_rssConfig.Size = New System.Drawing.Size(375, 499)
        Me.pnl_rssConfig.TabIndex = 37
        '
        'lbl_3
        '
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.Location = New System.Drawing.Point(344, 166)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(20, 13)
        Me.lbl_3.TabIndex = 39
        Me.lbl_3.Text = """>"
        '
        'lbl_SaveSerieRSS
        '
        Me.lbl_SaveSerieRSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SaveSerieRSS.Location = New System.Drawing.Point(104, 456)
        Me.lbl_SaveSerieRSS.Name = "lbl_SaveSerieRSS"
        Me.lbl_SaveSerieRSS.Size = New System.Drawing.Size(170, 40)
        Me.lbl_SaveSerieRSS.TabIndex = 33
        Me.lbl_SaveSerieRSS.Text = "SAVE CHANGES"
        Me.lbl_SaveSerieRSS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtb_attributesAndCommands
        '
        Me.rtb_attributesAndCommands.Location = New System.Drawing.Point(6, 363)
        Me.rtb_attributesAndCommands.Name = "rtb_attributesAndCommands"
        Me.rtb_attributesAndCommands.Size = New System.Drawing.Size(358, 90)
        Me.rtb_attributesAndCommands.TabIndex = 30
        Me.rtb_attributesAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementName" &
    ";" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'tb_rssNameSpaceLink
        '
        Me.tb_rssNameSpaceLink.Location = New System.Drawing.Point(29, 166)
        Me.tb_rssNameSpaceLink.Name = "tb_rssNameSpaceLink"
        Me.tb_rssNameSpaceLink.Size = New System.Drawing.Size(309, 20)
        Me.tb_rssNameSpaceLink.TabIndex = 38
        '
        'lbl_attributesAndCommands
        '
        Me.lbl_attributesAndCommands.AutoSize = True
        Me.lbl_attributesAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_attributesAndCommands.Location = New System.Drawing.Point(66, 342)
        Me.lbl_attributesAndCommands.Name = "lbl_attributesAndCommands"
        Me.lbl_attributesAndCommands.Size = New System.Drawing.Size(162, 13)
        Me.lbl_attributesAndCommands.TabIndex = 29
        Me.lbl_attributesAndCommands.Text = "Attributes to grab and commands"
        '
        'ckb_attributesRss
        '
        Me.ckb_attributesRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attributesRss.Location = New System.Drawing.Point(6, 303)
        Me.ckb_attributesRss.Name = "ckb_attributesRss"
        Me.ckb_attributesRss.Size = New System.Drawing.Size(82, 30)
        Me.ckb_attributesRss.TabIndex = 27
        Me.ckb_attributesRss.Text = "Attributes"
        Me.ckb_attributesRss.UseVisualStyleBackColor = True
        '
        'lbl_2
        '
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.Location = New System.Drawing.Point(3, 166)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(20, 13)
        Me.lbl_2.TabIndex = 37
        Me.lbl_2.Text = "="""
        '
        'tb_attributeToMatch
        '
        Me.tb_attributeToMatch.Location = New System.Drawing.Point(164, 308)
        Me.tb_attributeToMatch.Name = "tb_attributeToMatch"
        Me.tb_attributeToMatch.Size = New System.Drawing.Size(203, 20)
        Me.tb_attributeToMatch.TabIndex = 28
        '
        'rtb_elementsAndCommands
        '
        Me.rtb_elementsAndCommands.Location = New System.Drawing.Point(6, 207)
        Me.rtb_elementsAndCommands.Name = "rtb_elementsAndCommands"
        Me.rtb_elementsAndCommands.Size = New System.Drawing.Size(358, 90)
        Me.rtb_elementsAndCommands.TabIndex = 31
        Me.rtb_elementsAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementName" &
    ";" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'tb_rssNameSpace
        '
        Me.tb_rssNameSpace.Location = New System.Drawing.Point(133, 140)
        Me.tb_rssNameSpace.Name = "tb_rssNameSpace"
        Me.tb_rssNameSpace.Size = New System.Drawing.Size(205, 20)
        Me.tb_rssNameSpace.TabIndex = 36
        '
        'lbl_elementsAndCommands
        '
        Me.lbl_elementsAndCommands.AutoSize = True
        Me.lbl_elementsAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementsAndCommands.Location = New System.Drawing.Point(66, 188)
        Me.lbl_elementsAndCommands.Name = "lbl_elementsAndCommands"
        Me.lbl_elementsAndCommands.Size = New System.Drawing.Size(161, 13)
        Me.lbl_elementsAndCommands.TabIndex = 26
        Me.lbl_elementsAndCommands.Text = "Elements to grab and commands"
        '
        'lbl_1
        '
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1.Location = New System.Drawing.Point(3, 143)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(124, 13)
        Me.lbl_1.TabIndex = 35
        Me.lbl_1.Text = "<rss version=""x.y"" xmlns:"
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.AutoSize = True
        Me.ckb_showRssNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_showRssNotification.Location = New System.Drawing.Point(17, 13)
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Size = New System.Drawing.Size(237, 17)
        Me.ckb_showRssNotification.TabIndex = 18
        Me.ckb_showRssNotification.Text = "Show notification when one element is found"
        Me.ckb_showRssNotification.UseVisualStyleBackColor = True
        '
        'lbl_rssNameSpace
        '
        Me.lbl_rssNameSpace.AutoSize = True
        Me.lbl_rssNameSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNameSpace.Location = New System.Drawing.Point(131, 124)
        Me.lbl_rssNameSpace.Name = "lbl_rssNameSpace"
        Me.lbl_rssNameSpace.Size = New System.Drawing.Size(66, 13)
        Me.lbl_rssNameSpace.TabIndex = 34
        Me.lbl_rssNameSpace.Text = "NameSpace"
        '
        'tb_notKeywordsRss
        '
        Me.tb_notKeywordsRss.Location = New System.Drawing.Point(164, 92)
        Me.tb_notKeywordsRss.Name = "tb_notKeywordsRss"
        Me.tb_notKeywordsRss.Size = New System.Drawing.Size(203, 20)
        Me.tb_notKeywordsRss.TabIndex = 25
        '
        'lbl_rssNotKeywords
        '
        Me.lbl_rssNotKeywords.AutoSize = True
        Me.lbl_rssNotKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNotKeywords.Location = New System.Drawing.Point(3, 95)
        Me.lbl_rssNotKeywords.Name = "lbl_rssNotKeywords"
        Me.lbl_rssNotKeywords.Size = New System.Drawing.Size(73, 13)
        Me.lbl_rssNotKeywords.TabIndex = 24
        Me.lbl_rssNotKeywords.Text = "Not Keywords"
        '
        'tb_elementToMatch
        '
        Me.tb_elementToMatch.Location = New System.Drawing.Point(181, 40)
        Me.tb_elementToMatch.Name = "tb_elementToMatch"
        Me.tb_elementToMatch.Size = New System.Drawing.Size(186, 20)
        Me.tb_elementToMatch.TabIndex = 19
        '
        'tb_keywordsRss
        '
        Me.tb_keywordsRss.Location = New System.Drawing.Point(151, 66)
        Me.tb_keywordsRss.Name = "tb_keywordsRss"
        Me.tb_keywordsRss.Size = New System.Drawing.Size(216, 20)
        Me.tb_keywordsRss.TabIndex = 22
        '
        'lbl_elementToMatch
        '
        Me.lbl_elementToMatch.AutoSize = True
        Me.lbl_elementToMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementToMatch.Location = New System.Drawing.Point(3, 43)
        Me.lbl_elementToMatch.Name = "lbl_elementToMatch"
        Me.lbl_elementToMatch.Size = New System.Drawing.Size(89, 13)
        Me.lbl_elementToMatch.TabIndex = 20
        Me.lbl_elementToMatch.Text = "Element to match"
        '
        'lbl_rssKeywords
        '
        Me.lbl_rssKeywords.AutoSize = True
        Me.lbl_rssKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssKeywords.Location = New System.Drawing.Point(3, 69)
        Me.lbl_rssKeywords.Name = "lbl_rssKeywords"
        Me.lbl_rssKeywords.Size = New System.Drawing.Size(53, 13)
        Me.lbl_rssKeywords.TabIndex = 21
        Me.lbl_rssKeywords.Text = "Keywords"
        '
        'ckb_serieArchived
        '
        Me.ckb_serieArchived.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_serieArchived.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_serieArchived.Location = New System.Drawing.Point(3, 3)
        Me.ckb_serieArchived.Name = "ckb_serieArchived"
        Me.ckb_serieArchived.Size = New System.Drawing.Size(170, 40)
        Me.ckb_serieArchived.TabIndex = 35
        Me.ckb_serieArchived.Text = "Archived"
        Me.ckb_serieArchived.UseVisualStyleBackColor = False
        '
        'ckb_followRss
        '
        Me.ckb_followRss.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_followRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_followRss.Location = New System.Drawing.Point(178, 3)
        Me.ckb_followRss.Name = "ckb_followRss"
        Me.ckb_followRss.Size = New System.Drawing.Size(375, 40)
        Me.ckb_followRss.TabIndex = 36
        Me.ckb_followRss.Text = "Follow Serie on RSS"
        Me.ckb_followRss.UseVisualStyleBackColor = False
        '
        'lbl_editSeriePath
        '
        Me.lbl_editSeriePath.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_editSeriePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_editSeriePath.Location = New System.Drawing.Point(3, 46)
        Me.lbl_editSeriePath.Name = "lbl_editSeriePath"
        Me.lbl_editSeriePath.Size = New System.Drawing.Size(170, 40)
        Me.lbl_editSeriePath.TabIndex = 40
        Me.lbl_editSeriePath.Text = "Edit Serie Path"
        Me.lbl_editSeriePath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_editLink1
        '
        Me.lbl_editLink1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_editLink1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_editLink1.Location = New System.Drawing.Point(3, 89)
        Me.lbl_editLink1.Name = "lbl_editLink1"
        Me.lbl_editLink1.Size = New System.Drawing.Size(170, 40)
        Me.lbl_editLink1.TabIndex = 41
        Me.lbl_editLink1.Text = "Edit Link 1"
        Me.lbl_editLink1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_editLink2
        '
        Me.lbl_editLink2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_editLink2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_editLink2.Location = New System.Drawing.Point(3, 133)
        Me.lbl_editLink2.Name = "lbl_editLink2"
        Me.lbl_editLink2.Size = New System.Drawing.Size(170, 40)
        Me.lbl_editLink2.TabIndex = 42
        Me.lbl_editLink2.Text = "Edit Link 2"
        Me.lbl_editLink2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtb_serieComments
        '
        Me.rtb_serieComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_serieComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_serieComments.Location = New System.Drawing.Point(3, 219)
        Me.rtb_serieComments.Name = "rtb_serieComments"
        Me.rtb_serieComments.Size = New System.Drawing.Size(170, 278)
        Me.rtb_serieComments.TabIndex = 44
        Me.rtb_serieComments.Text = ""
        '
        'lbl_serieComments
        '
        Me.lbl_serieComments.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_serieComments.Location = New System.Drawing.Point(3, 176)
        Me.lbl_serieComments.Name = "lbl_serieComments"
        Me.lbl_serieComments.Size = New System.Drawing.Size(170, 40)
        Me.lbl_serieComments.TabIndex = 45
        Me.lbl_serieComments.Text = "Serie Comments:"
        Me.lbl_serieComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_saveComments
        '
        Me.lbl_saveComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_saveComments.Location = New System.Drawing.Point(3, 500)
        Me.lbl_saveComments.Name = "lbl_saveComments"
        Me.lbl_saveComments.Size = New System.Drawing.Size(170, 40)
        Me.lbl_saveComments.TabIndex = 46
        Me.lbl_saveComments.Text = "Save Comments"
        Me.lbl_saveComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_serieConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 547)
        Me.Controls.Add(Me.lbl_saveComments)
        Me.Controls.Add(Me.rtb_serieComments)
        Me.Controls.Add(Me.lbl_serieComments)
        Me.Controls.Add(Me.lbl_editLink2)
        Me.Controls.Add(Me.lbl_editLink1)
        Me.Controls.Add(Me.lbl_editSeriePath)
        Me.Controls.Add(Me.pnl_rssConfig)
        Me.Controls.Add(Me.ckb_serieArchived)
        Me.Controls.Add(Me.ckb_followRss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_serieConfig"
        Me.Text = "frm_serieConfig"
        Me.pnl_rssConfig.ResumeLayout(False)
        Me.pnl_rssConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnl_rssConfig As Panel
    Friend WithEvents lbl_3 As Label
    Friend WithEvents lbl_SaveSerieRSS As Label
    Friend WithEvents rtb_attributesAndCommands As RichTextBox
    Friend WithEvents tb_rssNameSpaceLink As TextBox
    Friend WithEvents lbl_attributesAndCommands As Label
    Friend WithEvents ckb_attributesRss As CheckBox
    Friend WithEvents lbl_2 As Label
    Friend WithEvents tb_attributeToMatch As TextBox
    Friend WithEvents rtb_elementsAndCommands As RichTextBox
    Friend WithEvents tb_rssNameSpace As TextBox
    Friend WithEvents lbl_elementsAndCommands As Label
    Friend WithEvents lbl_1 As Label
    Friend WithEvents ckb_showRssNotification As CheckBox
    Friend WithEvents lbl_rssNameSpace As Label
    Friend WithEvents tb_notKeywordsRss As TextBox
    Friend WithEvents lbl_rssNotKeywords As Label
    Friend WithEvents tb_elementToMatch As TextBox
    Friend WithEvents tb_keywordsRss As TextBox
    Friend WithEvents lbl_elementToMatch As Label
    Friend WithEvents lbl_rssKeywords As Label
    Friend WithEvents ckb_serieArchived As CheckBox
    Friend WithEvents ckb_followRss As CheckBox
    Friend WithEvents lbl_editSeriePath As Label
    Friend WithEvents lbl_editLink1 As Label
    Friend WithEvents lbl_editLink2 As Label
    Friend WithEvents rtb_serieComments As RichTextBox
    Friend WithEvents lbl_serieComments As Label
    Friend WithEvents lbl_saveComments As Label
End Class
