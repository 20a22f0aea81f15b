Partial Public Class frm1880DDDDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'chkDeaf
        '
        Me.chkDeaf.Location = New System.Drawing.Point(208, 256)
        Me.chkDeaf.Name = "chkDeaf"
        Me.chkDeaf.Size = New System.Drawing.Size(16, 23)
        Me.chkDeaf.TabIndex = 14
        Me.chkDeaf.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBlind
        '
        Me.chkBlind.Location = New System.Drawing.Point(136, 256)
        Me.chkBlind.Name = "chkBlind"
        Me.chkBlind.Size = New System.Drawing.Size(16, 23)
        Me.chkBlind.TabIndex = 13
        Me.chkBlind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkInsane
        '
        Me.chkInsane.Location = New System.Drawing.Point(64, 256)
        Me.chkInsane.Name = "chkInsane"
        Me.chkInsane.Size = New System.Drawing.Size(16, 23)
        Me.chkInsane.TabIndex = 12
        Me.chkInsane.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkIdiots_Homicidal
        '
        Me.chkIdiots_Homicidal.Location = New System.Drawing.Point(288, 160)
        Me.chkIdiots_Homicidal.Name = "chkIdiots_Homicidal"
        Me.chkIdiots_Homicidal.Size = New System.Drawing.Size(16, 23)
        Me.chkIdiots_Homicidal.TabIndex = 9
        Me.chkIdiots_Homicidal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkIdiots_Suicidal
        '
        Me.chkIdiots_Suicidal.Location = New System.Drawing.Point(176, 160)
        Me.chkIdiots_Suicidal.Name = "chkIdiots_Suicidal"
        Me.chkIdiots_Suicidal.Size = New System.Drawing.Size(16, 23)
        Me.chkIdiots_Suicidal.TabIndex = 8
        Me.chkIdiots_Suicidal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkIdiots_Epileptic
        '
        Me.chkIdiots_Epileptic.Location = New System.Drawing.Point(80, 160)
        Me.chkIdiots_Epileptic.Name = "chkIdiots_Epileptic"
        Me.chkIdiots_Epileptic.Size = New System.Drawing.Size(16, 23)
        Me.chkIdiots_Epileptic.TabIndex = 7
        Me.chkIdiots_Epileptic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtSizeHead
        '
        Me.txtSizeHead.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSizeHead.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSizeHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSizeHead.Location = New System.Drawing.Point(448, 224)
        Me.txtSizeHead.Name = "txtSizeHead"
        Me.txtSizeHead.Size = New System.Drawing.Size(176, 22)
        Me.txtSizeHead.TabIndex = 11
        Me.txtSizeHead.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSizeHead.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCauseOfIdiocy
        '
        Me.txtCauseOfIdiocy.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCauseOfIdiocy.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCauseOfIdiocy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseOfIdiocy.Location = New System.Drawing.Point(112, 224)
        Me.txtCauseOfIdiocy.Name = "txtCauseOfIdiocy"
        Me.txtCauseOfIdiocy.Size = New System.Drawing.Size(176, 22)
        Me.txtCauseOfIdiocy.TabIndex = 10
        Me.txtCauseOfIdiocy.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCauseOfIdiocy.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRequireRestaran
        '
        Me.txtRequireRestaran.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRequireRestaran.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRequireRestaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequireRestaran.Location = New System.Drawing.Point(504, 128)
        Me.txtRequireRestaran.Name = "txtRequireRestaran"
        Me.txtRequireRestaran.Size = New System.Drawing.Size(160, 22)
        Me.txtRequireRestaran.TabIndex = 6
        Me.txtRequireRestaran.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRequireRestaran.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLocakedCell
        '
        Me.txtLocakedCell.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLocakedCell.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLocakedCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocakedCell.Location = New System.Drawing.Point(304, 128)
        Me.txtLocakedCell.Name = "txtLocakedCell"
        Me.txtLocakedCell.Size = New System.Drawing.Size(168, 22)
        Me.txtLocakedCell.TabIndex = 5
        Me.txtLocakedCell.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLocakedCell.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAgeFirstAttack
        '
        Me.txtAgeFirstAttack.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgeFirstAttack.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgeFirstAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeFirstAttack.Location = New System.Drawing.Point(216, 128)
        Me.txtAgeFirstAttack.Name = "txtAgeFirstAttack"
        Me.txtAgeFirstAttack.Size = New System.Drawing.Size(32, 22)
        Me.txtAgeFirstAttack.TabIndex = 4
        Me.txtAgeFirstAttack.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAgeFirstAttack.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTotalAttack
        '
        Me.txtTotalAttack.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalAttack.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAttack.Location = New System.Drawing.Point(136, 128)
        Me.txtTotalAttack.Name = "txtTotalAttack"
        Me.txtTotalAttack.Size = New System.Drawing.Size(32, 22)
        Me.txtTotalAttack.TabIndex = 3
        Me.txtTotalAttack.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtTotalAttack.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDurationAttack
        '
        Me.txtDurationAttack.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDurationAttack.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDurationAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationAttack.Location = New System.Drawing.Point(40, 128)
        Me.txtDurationAttack.Name = "txtDurationAttack"
        Me.txtDurationAttack.Size = New System.Drawing.Size(32, 22)
        Me.txtDurationAttack.TabIndex = 2
        Me.txtDurationAttack.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtDurationAttack.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFormDisease
        '
        Me.txtFormDisease.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFormDisease.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFormDisease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormDisease.Location = New System.Drawing.Point(120, 40)
        Me.txtFormDisease.Name = "txtFormDisease"
        Me.txtFormDisease.Size = New System.Drawing.Size(560, 22)
        Me.txtFormDisease.TabIndex = 1
        Me.txtFormDisease.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtFormDisease.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPayPatient
        '
        Me.txtPayPatient.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPayPatient.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPayPatient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayPatient.Location = New System.Drawing.Point(376, 8)
        Me.txtPayPatient.Name = "txtPayPatient"
        Me.txtPayPatient.Size = New System.Drawing.Size(32, 22)
        Me.txtPayPatient.TabIndex = 0
        Me.txtPayPatient.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPayPatient.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(512, 256)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 24)
        Me.Label26.TabIndex = 793
        Me.Label26.Text = "Left"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(431, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 24)
        Me.Label25.TabIndex = 791
        Me.Label25.Text = "Right"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(326, 256)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 24)
        Me.Label24.TabIndex = 790
        Me.Label24.Text = "Paralyzed?"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(82, 256)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 24)
        Me.Label23.TabIndex = 788
        Me.Label23.Text = "Blind?"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(160, 256)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 24)
        Me.Label20.TabIndex = 787
        Me.Label20.Text = "Deaf?"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 256)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 24)
        Me.Label21.TabIndex = 783
        Me.Label21.Text = "Insane?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(227, 256)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 24)
        Me.Label22.TabIndex = 782
        Me.Label22.Text = "Epileptic?"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(344, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 774
        Me.Label12.Text = "Size of head"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 20)
        Me.Label9.TabIndex = 770
        Me.Label9.Text = "Cause of Idiocy"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(312, 200)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(64, 24)
        Me.Label110.TabIndex = 766
        Me.Label110.Text = "Idiots"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 23)
        Me.Label4.TabIndex = 495
        Me.Label4.Text = "Homicidal?"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(102, 159)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(64, 24)
        Me.Label72.TabIndex = 478
        Me.Label72.Text = "Suicidal?"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(8, 159)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(70, 24)
        Me.Label64.TabIndex = 462
        Me.Label64.Text = "Epileptic?"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(512, 104)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(136, 16)
        Me.Label56.TabIndex = 446
        Me.Label56.Text = "Require Restraint?"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(200, 96)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(72, 32)
        Me.Label58.TabIndex = 444
        Me.Label58.Text = "Age at First Attack"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(304, 104)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(168, 16)
        Me.Label59.TabIndex = 445
        Me.Label59.Text = "Locked Cell or Apartment?"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 96)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 32)
        Me.Label52.TabIndex = 437
        Me.Label52.Text = "Duration of Present Attack"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(120, 96)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 32)
        Me.Label53.TabIndex = 439
        Me.Label53.Text = "Total # of Attacks"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(288, 72)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(216, 20)
        Me.Label46.TabIndex = 424
        Me.Label46.Text = "Restraint and Seclusion"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(376, 20)
        Me.Label41.TabIndex = 419
        Me.Label41.Text = "If now an inmate of an institution, is this person a pay patient?"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(112, 20)
        Me.Label43.TabIndex = 420
        Me.Label43.Text = "Form of Disease"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 72)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 20)
        Me.Label44.TabIndex = 418
        Me.Label44.Text = "History of Attack"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Deaf_Blind
        '
        Me.Deaf_Blind.Controls.Add(Me.btnExit3)
        Me.Deaf_Blind.Controls.Add(Me.btnCancel3)
        Me.Deaf_Blind.Controls.Add(Me.txtBlindCause)
        Me.Deaf_Blind.Controls.Add(Me.txtBlindForm)
        Me.Deaf_Blind.Controls.Add(Me.chkBlindDeafMute)
        Me.Deaf_Blind.Controls.Add(Me.chkBlindIdiotic)
        Me.Deaf_Blind.Controls.Add(Me.chkBlindInsane)
        Me.Deaf_Blind.Controls.Add(Me.chlBlindSemi)
        Me.Deaf_Blind.Controls.Add(Me.chlBlindTotallyBlind)
        Me.Deaf_Blind.Controls.Add(Me.chkDeafBlind)
        Me.Deaf_Blind.Controls.Add(Me.chkDeafIdiotic)
        Me.Deaf_Blind.Controls.Add(Me.chkDeafInsane)
        Me.Deaf_Blind.Controls.Add(Me.chkSemiDeaf)
        Me.Deaf_Blind.Controls.Add(Me.chkSemiMute)
        Me.Deaf_Blind.Controls.Add(Me.txtCauseDeafness)
        Me.Deaf_Blind.Controls.Add(Me.Label14)
        Me.Deaf_Blind.Controls.Add(Me.Label15)
        Me.Deaf_Blind.Controls.Add(Me.Label17)
        Me.Deaf_Blind.Controls.Add(Me.Label27)
        Me.Deaf_Blind.Controls.Add(Me.Label28)
        Me.Deaf_Blind.Controls.Add(Me.Label55)
        Me.Deaf_Blind.Controls.Add(Me.Label61)
        Me.Deaf_Blind.Controls.Add(Me.Label75)
        Me.Deaf_Blind.Controls.Add(Me.Label38)
        Me.Deaf_Blind.Controls.Add(Me.Label42)
        Me.Deaf_Blind.Controls.Add(Me.Label45)
        Me.Deaf_Blind.Controls.Add(Me.Label47)
        Me.Deaf_Blind.Controls.Add(Me.Label49)
        Me.Deaf_Blind.Controls.Add(Me.Label54)
        Me.Deaf_Blind.Controls.Add(Me.Label70)
        Me.Deaf_Blind.Location = New System.Drawing.Point(4, 22)
        Me.Deaf_Blind.Name = "Deaf_Blind"
        Me.Deaf_Blind.Size = New System.Drawing.Size(696, 382)
        Me.Deaf_Blind.TabIndex = 5
        Me.Deaf_Blind.Text = "Deaf-Mutes/Blind"
        Me.Deaf_Blind.Visible = False
        '
        'btnExit3
        '
        Me.btnExit3.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit3.HotImageIndex = 3
        Me.btnExit3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit3.ImageIndex = 2
        Me.btnExit3.ImageList = Me.ImageList2
        Me.btnExit3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit3.Location = New System.Drawing.Point(594, 272)
        Me.btnExit3.Name = "btnExit3"
        Me.btnExit3.Size = New System.Drawing.Size(81, 35)
        Me.btnExit3.TabIndex = 871
        Me.btnExit3.Text = "Ok"
        '
        'btnCancel3
        '
        Me.btnCancel3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel3.HotImageIndex = 1
        Me.btnCancel3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel3.ImageIndex = 0
        Me.btnCancel3.ImageList = Me.ImageList2
        Me.btnCancel3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel3.Location = New System.Drawing.Point(594, 333)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.Size = New System.Drawing.Size(81, 35)
        Me.btnCancel3.TabIndex = 870
        Me.btnCancel3.Text = "Cancel"
        '
        'txtBlindCause
        '
        Me.txtBlindCause.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBlindCause.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBlindCause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlindCause.Location = New System.Drawing.Point(424, 152)
        Me.txtBlindCause.Name = "txtBlindCause"
        Me.txtBlindCause.Size = New System.Drawing.Size(248, 22)
        Me.txtBlindCause.TabIndex = 7
        Me.txtBlindCause.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBlindCause.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBlindForm
        '
        Me.txtBlindForm.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBlindForm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBlindForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlindForm.Location = New System.Drawing.Point(80, 152)
        Me.txtBlindForm.Name = "txtBlindForm"
        Me.txtBlindForm.Size = New System.Drawing.Size(212, 22)
        Me.txtBlindForm.TabIndex = 6
        Me.txtBlindForm.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBlindForm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkBlindDeafMute
        '
        Me.chkBlindDeafMute.Location = New System.Drawing.Point(504, 184)
        Me.chkBlindDeafMute.Name = "chkBlindDeafMute"
        Me.chkBlindDeafMute.Size = New System.Drawing.Size(16, 23)
        Me.chkBlindDeafMute.TabIndex = 12
        Me.chkBlindDeafMute.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBlindIdiotic
        '
        Me.chkBlindIdiotic.Location = New System.Drawing.Point(392, 184)
        Me.chkBlindIdiotic.Name = "chkBlindIdiotic"
        Me.chkBlindIdiotic.Size = New System.Drawing.Size(16, 23)
        Me.chkBlindIdiotic.TabIndex = 11
        Me.chkBlindIdiotic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBlindInsane
        '
        Me.chkBlindInsane.Location = New System.Drawing.Point(304, 184)
        Me.chkBlindInsane.Name = "chkBlindInsane"
        Me.chkBlindInsane.Size = New System.Drawing.Size(16, 23)
        Me.chkBlindInsane.TabIndex = 10
        Me.chkBlindInsane.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chlBlindSemi
        '
        Me.chlBlindSemi.Location = New System.Drawing.Point(216, 184)
        Me.chlBlindSemi.Name = "chlBlindSemi"
        Me.chlBlindSemi.Size = New System.Drawing.Size(16, 23)
        Me.chlBlindSemi.TabIndex = 9
        Me.chlBlindSemi.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chlBlindTotallyBlind
        '
        Me.chlBlindTotallyBlind.Location = New System.Drawing.Point(104, 184)
        Me.chlBlindTotallyBlind.Name = "chlBlindTotallyBlind"
        Me.chlBlindTotallyBlind.Size = New System.Drawing.Size(16, 23)
        Me.chlBlindTotallyBlind.TabIndex = 8
        Me.chlBlindTotallyBlind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkDeafBlind
        '
        Me.chkDeafBlind.Location = New System.Drawing.Point(456, 72)
        Me.chkDeafBlind.Name = "chkDeafBlind"
        Me.chkDeafBlind.Size = New System.Drawing.Size(16, 23)
        Me.chkDeafBlind.TabIndex = 5
        Me.chkDeafBlind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkDeafIdiotic
        '
        Me.chkDeafIdiotic.Location = New System.Drawing.Point(376, 72)
        Me.chkDeafIdiotic.Name = "chkDeafIdiotic"
        Me.chkDeafIdiotic.Size = New System.Drawing.Size(16, 23)
        Me.chkDeafIdiotic.TabIndex = 4
        Me.chkDeafIdiotic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkDeafInsane
        '
        Me.chkDeafInsane.Location = New System.Drawing.Point(288, 72)
        Me.chkDeafInsane.Name = "chkDeafInsane"
        Me.chkDeafInsane.Size = New System.Drawing.Size(16, 23)
        Me.chkDeafInsane.TabIndex = 3
        Me.chkDeafInsane.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkSemiDeaf
        '
        Me.chkSemiDeaf.Location = New System.Drawing.Point(200, 72)
        Me.chkSemiDeaf.Name = "chkSemiDeaf"
        Me.chkSemiDeaf.Size = New System.Drawing.Size(16, 23)
        Me.chkSemiDeaf.TabIndex = 2
        Me.chkSemiDeaf.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkSemiMute
        '
        Me.chkSemiMute.Location = New System.Drawing.Point(88, 72)
        Me.chkSemiMute.Name = "chkSemiMute"
        Me.chkSemiMute.Size = New System.Drawing.Size(16, 23)
        Me.chkSemiMute.TabIndex = 1
        Me.chkSemiMute.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtCauseDeafness
        '
        Me.txtCauseDeafness.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCauseDeafness.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCauseDeafness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseDeafness.Location = New System.Drawing.Point(80, 40)
        Me.txtCauseDeafness.Name = "txtCauseDeafness"
        Me.txtCauseDeafness.Size = New System.Drawing.Size(592, 22)
        Me.txtCauseDeafness.TabIndex = 0
        Me.txtCauseDeafness.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCauseDeafness.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(424, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 24)
        Me.Label14.TabIndex = 869
        Me.Label14.Text = "Deaf-Mute?"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(328, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 24)
        Me.Label15.TabIndex = 865
        Me.Label15.Text = "Idiotic?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(240, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 24)
        Me.Label17.TabIndex = 864
        Me.Label17.Text = "Insane?"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(128, 184)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 24)
        Me.Label27.TabIndex = 861
        Me.Label27.Text = "Semi-Blind?"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 34)
        Me.Label28.TabIndex = 860
        Me.Label28.Text = "Totally Blind?"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(112, 72)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(80, 24)
        Me.Label55.TabIndex = 855
        Me.Label55.Text = "Semi-Deaf?"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 72)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(80, 24)
        Me.Label61.TabIndex = 854
        Me.Label61.Text = "Semi-Mute?"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(296, 8)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(112, 24)
        Me.Label75.TabIndex = 853
        Me.Label75.Text = "Deaf-Mute"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(352, 144)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 32)
        Me.Label38.TabIndex = 832
        Me.Label38.Text = "Cause of Blindness"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 144)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 32)
        Me.Label42.TabIndex = 828
        Me.Label42.Text = "Form of Blindness"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(312, 112)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 24)
        Me.Label45.TabIndex = 824
        Me.Label45.Text = "Blind"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(408, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(48, 24)
        Me.Label47.TabIndex = 823
        Me.Label47.Text = "Blind?"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(312, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 24)
        Me.Label49.TabIndex = 817
        Me.Label49.Text = "Idiotic?"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(224, 72)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(64, 24)
        Me.Label54.TabIndex = 814
        Me.Label54.Text = "Insane?"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(8, 32)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(64, 32)
        Me.Label70.TabIndex = 806
        Me.Label70.Text = "Cause of Deafness"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Homeless_Prisoners
        '
        Me.Homeless_Prisoners.Controls.Add(Me.btnExit2)
        Me.Homeless_Prisoners.Controls.Add(Me.btnCancel2)
        Me.Homeless_Prisoners.Controls.Add(Me.chkHomeless_Idiot)
        Me.Homeless_Prisoners.Controls.Add(Me.chkHomeless_Deaf)
        Me.Homeless_Prisoners.Controls.Add(Me.chkHomeless_Blind)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_ImprisonedInsarity)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_Imprisoned)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_Held)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_AwaitingRemoval)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_AwaitingExecution)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_ServingFine)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_Serving)
        Me.Homeless_Prisoners.Controls.Add(Me.chkPrison_Awaiting)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Prisoner)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Inside)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Labor)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Years)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Days)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Fine)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Alleged)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_Date)
        Me.Homeless_Prisoners.Controls.Add(Me.txtPrison_US)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Rescued)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Respectable)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Convicted)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_EverArested)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Separated)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Illegimate)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_YearAdmitted)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Born)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Parents)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Abandoned)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Mother)
        Me.Homeless_Prisoners.Controls.Add(Me.txtHomeless_Father)
        Me.Homeless_Prisoners.Controls.Add(Me.Label68)
        Me.Homeless_Prisoners.Controls.Add(Me.Label71)
        Me.Homeless_Prisoners.Controls.Add(Me.Label66)
        Me.Homeless_Prisoners.Controls.Add(Me.Label65)
        Me.Homeless_Prisoners.Controls.Add(Me.Label63)
        Me.Homeless_Prisoners.Controls.Add(Me.Label62)
        Me.Homeless_Prisoners.Controls.Add(Me.Label60)
        Me.Homeless_Prisoners.Controls.Add(Me.Label51)
        Me.Homeless_Prisoners.Controls.Add(Me.Label50)
        Me.Homeless_Prisoners.Controls.Add(Me.Label40)
        Me.Homeless_Prisoners.Controls.Add(Me.Label48)
        Me.Homeless_Prisoners.Controls.Add(Me.Label36)
        Me.Homeless_Prisoners.Controls.Add(Me.Label37)
        Me.Homeless_Prisoners.Controls.Add(Me.Label39)
        Me.Homeless_Prisoners.Controls.Add(Me.Label33)
        Me.Homeless_Prisoners.Controls.Add(Me.Label34)
        Me.Homeless_Prisoners.Controls.Add(Me.Label35)
        Me.Homeless_Prisoners.Controls.Add(Me.Label32)
        Me.Homeless_Prisoners.Controls.Add(Me.Label31)
        Me.Homeless_Prisoners.Controls.Add(Me.Label18)
        Me.Homeless_Prisoners.Controls.Add(Me.Label29)
        Me.Homeless_Prisoners.Controls.Add(Me.Label30)
        Me.Homeless_Prisoners.Controls.Add(Me.Label197)
        Me.Homeless_Prisoners.Controls.Add(Me.Label112)
        Me.Homeless_Prisoners.Controls.Add(Me.Label152)
        Me.Homeless_Prisoners.Controls.Add(Me.Label157)
        Me.Homeless_Prisoners.Controls.Add(Me.Label172)
        Me.Homeless_Prisoners.Controls.Add(Me.Label183)
        Me.Homeless_Prisoners.Controls.Add(Me.Label185)
        Me.Homeless_Prisoners.Controls.Add(Me.Label188)
        Me.Homeless_Prisoners.Controls.Add(Me.Label190)
        Me.Homeless_Prisoners.Controls.Add(Me.Label191)
        Me.Homeless_Prisoners.Controls.Add(Me.Label192)
        Me.Homeless_Prisoners.Controls.Add(Me.Label193)
        Me.Homeless_Prisoners.Controls.Add(Me.Label109)
        Me.Homeless_Prisoners.Location = New System.Drawing.Point(4, 22)
        Me.Homeless_Prisoners.Name = "Homeless_Prisoners"
        Me.Homeless_Prisoners.Size = New System.Drawing.Size(696, 382)
        Me.Homeless_Prisoners.TabIndex = 3
        Me.Homeless_Prisoners.Text = "Homeless Children/Prisoners"
        Me.Homeless_Prisoners.Visible = False
        '
        'btnExit2
        '
        Me.btnExit2.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit2.HotImageIndex = 3
        Me.btnExit2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit2.ImageIndex = 2
        Me.btnExit2.ImageList = Me.ImageList2
        Me.btnExit2.ImageSize = New System.Drawing.Size(24, 24)
    End Sub

End Class
