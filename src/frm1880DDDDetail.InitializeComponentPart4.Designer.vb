Partial Public Class frm1880DDDDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1880DDDDetail))
        '
        'Paupers
        '
        Me.Paupers.Controls.Add(Me.txtPauper_Epileptic)
        Me.Paupers.Controls.Add(Me.txtPauper_Habitually)
        Me.Paupers.Controls.Add(Me.txtPauper_AbleBodied)
        Me.Paupers.Controls.Add(Me.chkPauper_Idiotic)
        Me.Paupers.Controls.Add(Me.chkPauper_Insane)
        Me.Paupers.Controls.Add(Me.chkPauper_Deaf)
        Me.Paupers.Controls.Add(Me.chkPauper_Blind)
        Me.Paupers.Controls.Add(Me.chkPauper_CostInstitution)
        Me.Paupers.Controls.Add(Me.chkPauper_CostState)
        Me.Paupers.Controls.Add(Me.chkPauper_CostCountry)
        Me.Paupers.Controls.Add(Me.chkPauper_Cost)
        Me.Paupers.Controls.Add(Me.Label94)
        Me.Paupers.Controls.Add(Me.Label91)
        Me.Paupers.Controls.Add(Me.Label92)
        Me.Paupers.Controls.Add(Me.Label93)
        Me.Paupers.Controls.Add(Me.Label89)
        Me.Paupers.Controls.Add(Me.Label87)
        Me.Paupers.Controls.Add(Me.Label88)
        Me.Paupers.Controls.Add(Me.Label90)
        Me.Paupers.Controls.Add(Me.Label85)
        Me.Paupers.Controls.Add(Me.Label86)
        Me.Paupers.Controls.Add(Me.Label84)
        Me.Paupers.Controls.Add(Me.Label83)
        Me.Paupers.Controls.Add(Me.Label81)
        Me.Paupers.Controls.Add(Me.Label82)
        Me.Paupers.Controls.Add(Me.Label80)
        Me.Paupers.Controls.Add(Me.Label76)
        Me.Paupers.Controls.Add(Me.Label77)
        Me.Paupers.Controls.Add(Me.Label78)
        Me.Paupers.Controls.Add(Me.Label79)
        Me.Paupers.Controls.Add(Me.Label273)
        Me.Paupers.Controls.Add(Me.Label274)
        Me.Paupers.Controls.Add(Me.Label244)
        Me.Paupers.Controls.Add(Me.Label247)
        Me.Paupers.Controls.Add(Me.Label262)
        Me.Paupers.Controls.Add(Me.Label264)
        Me.Paupers.Controls.Add(Me.Label265)
        Me.Paupers.Location = New System.Drawing.Point(4, 22)
        Me.Paupers.Name = "Paupers"
        Me.Paupers.Size = New System.Drawing.Size(696, 382)
        Me.Paupers.TabIndex = 7
        Me.Paupers.Text = "Paupers/Indigent"
        Me.Paupers.Visible = False
        '
        'btnExit5
        '
        Me.btnExit5.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit5.HotImageIndex = 3
        Me.btnExit5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit5.ImageIndex = 2
        Me.btnExit5.ImageList = Me.ImageList2
        Me.btnExit5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit5.Location = New System.Drawing.Point(591, 273)
        Me.btnExit5.Name = "btnExit5"
        Me.btnExit5.Size = New System.Drawing.Size(81, 35)
        Me.btnExit5.TabIndex = 980
        Me.btnExit5.Text = "Ok"
        '
        'btnCancel5
        '
        Me.btnCancel5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel5.HotImageIndex = 1
        Me.btnCancel5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel5.ImageIndex = 0
        Me.btnCancel5.ImageList = Me.ImageList2
        Me.btnCancel5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel5.Location = New System.Drawing.Point(591, 334)
        Me.btnCancel5.Name = "btnCancel5"
        Me.btnCancel5.Size = New System.Drawing.Size(81, 35)
        Me.btnCancel5.TabIndex = 979
        Me.btnCancel5.Text = "Cancel"
        '
        'txtPauper_Sisters
        '
        Me.txtPauper_Sisters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Sisters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Sisters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Sisters.Location = New System.Drawing.Point(624, 200)
        Me.txtPauper_Sisters.Name = "txtPauper_Sisters"
        Me.txtPauper_Sisters.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Sisters.TabIndex = 18
        Me.txtPauper_Sisters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Sisters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Brothers
        '
        Me.txtPauper_Brothers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Brothers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Brothers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Brothers.Location = New System.Drawing.Point(560, 200)
        Me.txtPauper_Brothers.Name = "txtPauper_Brothers"
        Me.txtPauper_Brothers.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Brothers.TabIndex = 17
        Me.txtPauper_Brothers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Brothers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Dauther
        '
        Me.txtPauper_Dauther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Dauther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Dauther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Dauther.Location = New System.Drawing.Point(488, 200)
        Me.txtPauper_Dauther.Name = "txtPauper_Dauther"
        Me.txtPauper_Dauther.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Dauther.TabIndex = 16
        Me.txtPauper_Dauther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Dauther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Sons
        '
        Me.txtPauper_Sons.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Sons.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Sons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Sons.Location = New System.Drawing.Point(424, 200)
        Me.txtPauper_Sons.Name = "txtPauper_Sons"
        Me.txtPauper_Sons.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Sons.TabIndex = 15
        Me.txtPauper_Sons.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Sons.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Fother
        '
        Me.txtPauper_Fother.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Fother.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Fother.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Fother.Location = New System.Drawing.Point(360, 200)
        Me.txtPauper_Fother.Name = "txtPauper_Fother"
        Me.txtPauper_Fother.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Fother.TabIndex = 14
        Me.txtPauper_Fother.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Fother.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Mother
        '
        Me.txtPauper_Mother.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Mother.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Mother.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Mother.Location = New System.Drawing.Point(296, 200)
        Me.txtPauper_Mother.Name = "txtPauper_Mother"
        Me.txtPauper_Mother.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Mother.TabIndex = 13
        Me.txtPauper_Mother.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Mother.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Wife
        '
        Me.txtPauper_Wife.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Wife.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Wife.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Wife.Location = New System.Drawing.Point(232, 200)
        Me.txtPauper_Wife.Name = "txtPauper_Wife"
        Me.txtPauper_Wife.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Wife.TabIndex = 12
        Me.txtPauper_Wife.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Wife.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Husband
        '
        Me.txtPauper_Husband.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Husband.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Husband.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Husband.Location = New System.Drawing.Point(168, 200)
        Me.txtPauper_Husband.Name = "txtPauper_Husband"
        Me.txtPauper_Husband.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Husband.TabIndex = 11
        Me.txtPauper_Husband.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Husband.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_DateAdmitted
        '
        Me.txtPauper_DateAdmitted.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_DateAdmitted.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_DateAdmitted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_DateAdmitted.Location = New System.Drawing.Point(72, 200)
        Me.txtPauper_DateAdmitted.Name = "txtPauper_DateAdmitted"
        Me.txtPauper_DateAdmitted.Size = New System.Drawing.Size(80, 22)
        Me.txtPauper_DateAdmitted.TabIndex = 10
        Me.txtPauper_DateAdmitted.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_DateAdmitted.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Born
        '
        Me.txtPauper_Born.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Born.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Born.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Born.Location = New System.Drawing.Point(16, 200)
        Me.txtPauper_Born.Name = "txtPauper_Born"
        Me.txtPauper_Born.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Born.TabIndex = 9
        Me.txtPauper_Born.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Born.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Disability
        '
        Me.txtPauper_Disability.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Disability.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Disability.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Disability.Location = New System.Drawing.Point(128, 120)
        Me.txtPauper_Disability.Name = "txtPauper_Disability"
        Me.txtPauper_Disability.Size = New System.Drawing.Size(536, 22)
        Me.txtPauper_Disability.TabIndex = 8
        Me.txtPauper_Disability.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Disability.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Convicted
        '
        Me.txtPauper_Convicted.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Convicted.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Convicted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Convicted.Location = New System.Drawing.Point(512, 88)
        Me.txtPauper_Convicted.Name = "txtPauper_Convicted"
        Me.txtPauper_Convicted.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Convicted.TabIndex = 7
        Me.txtPauper_Convicted.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Convicted.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Epileptic
        '
        Me.txtPauper_Epileptic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Epileptic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Epileptic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Epileptic.Location = New System.Drawing.Point(432, 88)
        Me.txtPauper_Epileptic.Name = "txtPauper_Epileptic"
        Me.txtPauper_Epileptic.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Epileptic.TabIndex = 6
        Me.txtPauper_Epileptic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Epileptic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_Habitually
        '
        Me.txtPauper_Habitually.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_Habitually.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_Habitually.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_Habitually.Location = New System.Drawing.Point(352, 88)
        Me.txtPauper_Habitually.Name = "txtPauper_Habitually"
        Me.txtPauper_Habitually.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_Habitually.TabIndex = 5
        Me.txtPauper_Habitually.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_Habitually.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPauper_AbleBodied
        '
        Me.txtPauper_AbleBodied.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPauper_AbleBodied.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPauper_AbleBodied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPauper_AbleBodied.Location = New System.Drawing.Point(280, 88)
        Me.txtPauper_AbleBodied.Name = "txtPauper_AbleBodied"
        Me.txtPauper_AbleBodied.Size = New System.Drawing.Size(48, 22)
        Me.txtPauper_AbleBodied.TabIndex = 4
        Me.txtPauper_AbleBodied.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPauper_AbleBodied.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkPauper_Idiotic
        '
        Me.chkPauper_Idiotic.Location = New System.Drawing.Point(228, 264)
        Me.chkPauper_Idiotic.Name = "chkPauper_Idiotic"
        Me.chkPauper_Idiotic.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_Idiotic.TabIndex = 22
        Me.chkPauper_Idiotic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_Insane
        '
        Me.chkPauper_Insane.Location = New System.Drawing.Point(164, 264)
        Me.chkPauper_Insane.Name = "chkPauper_Insane"
        Me.chkPauper_Insane.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_Insane.TabIndex = 21
        Me.chkPauper_Insane.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_Deaf
        '
        Me.chkPauper_Deaf.Location = New System.Drawing.Point(96, 264)
        Me.chkPauper_Deaf.Name = "chkPauper_Deaf"
        Me.chkPauper_Deaf.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_Deaf.TabIndex = 20
        Me.chkPauper_Deaf.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_Blind
        '
        Me.chkPauper_Blind.Location = New System.Drawing.Point(32, 264)
        Me.chkPauper_Blind.Name = "chkPauper_Blind"
        Me.chkPauper_Blind.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_Blind.TabIndex = 19
        Me.chkPauper_Blind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_CostInstitution
        '
        Me.chkPauper_CostInstitution.Location = New System.Drawing.Point(224, 88)
        Me.chkPauper_CostInstitution.Name = "chkPauper_CostInstitution"
        Me.chkPauper_CostInstitution.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_CostInstitution.TabIndex = 3
        Me.chkPauper_CostInstitution.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_CostState
        '
        Me.chkPauper_CostState.Location = New System.Drawing.Point(160, 88)
        Me.chkPauper_CostState.Name = "chkPauper_CostState"
        Me.chkPauper_CostState.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_CostState.TabIndex = 2
        Me.chkPauper_CostState.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_CostCountry
        '
        Me.chkPauper_CostCountry.Location = New System.Drawing.Point(104, 88)
        Me.chkPauper_CostCountry.Name = "chkPauper_CostCountry"
        Me.chkPauper_CostCountry.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_CostCountry.TabIndex = 1
        Me.chkPauper_CostCountry.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkPauper_Cost
        '
        Me.chkPauper_Cost.Location = New System.Drawing.Point(40, 88)
        Me.chkPauper_Cost.Name = "chkPauper_Cost"
        Me.chkPauper_Cost.Size = New System.Drawing.Size(16, 23)
        Me.chkPauper_Cost.TabIndex = 0
        Me.chkPauper_Cost.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(212, 248)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(60, 16)
        Me.Label94.TabIndex = 978
        Me.Label94.Text = "Idiotic?"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(70, 232)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(74, 32)
        Me.Label91.TabIndex = 977
        Me.Label91.Text = "Deaf/ Dumb?"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(148, 248)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(56, 16)
        Me.Label92.TabIndex = 974
        Me.Label92.Text = "Insane?"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(16, 248)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(48, 16)
        Me.Label93.TabIndex = 972
        Me.Label93.Text = "Blind?"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(472, 184)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(72, 16)
        Me.Label89.TabIndex = 967
        Me.Label89.Text = "Daughters"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(616, 184)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 16)
        Me.Label87.TabIndex = 971
        Me.Label87.Text = "Sisters"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(552, 184)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(64, 16)
        Me.Label88.TabIndex = 969
        Me.Label88.Text = "Brothers"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(426, 184)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(40, 16)
        Me.Label90.TabIndex = 965
        Me.Label90.Text = "Sons"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(360, 184)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(48, 16)
        Me.Label85.TabIndex = 963
        Me.Label85.Text = "Father"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(296, 184)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(58, 16)
        Me.Label86.TabIndex = 961
        Me.Label86.Text = "Mother"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(240, 184)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(40, 16)
        Me.Label84.TabIndex = 959
        Me.Label84.Text = "Wife"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(160, 152)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(272, 20)
        Me.Label83.TabIndex = 957
        Me.Label83.Text = "Other members of family in establishment?"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(8, 168)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(72, 32)
        Me.Label81.TabIndex = 955
        Me.Label81.Text = "Born in Institution?"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(80, 168)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(64, 32)
        Me.Label82.TabIndex = 956
        Me.Label82.Text = "Date Admitted"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(8, 120)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(112, 16)
        Me.Label80.TabIndex = 952
        Me.Label80.Text = "Form of Disability"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(200, 56)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(72, 32)
        Me.Label76.TabIndex = 949
        Me.Label76.Text = "Cost of Institution?"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(88, 56)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(56, 32)
        Me.Label77.TabIndex = 948
        Me.Label77.Text = "Cost of County?"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(144, 56)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(56, 32)
        Me.Label78.TabIndex = 945
        Me.Label78.Text = "Cost of State?"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(8, 56)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(80, 32)
        Me.Label79.TabIndex = 943
        Me.Label79.Text = "Cost of City or Town?"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label273
        '
        Me.Label273.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.Location = New System.Drawing.Point(336, 56)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(88, 32)
        Me.Label273.TabIndex = 941
        Me.Label273.Text = "Habitually Intemperate?"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label274
        '
        Me.Label274.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label274.Location = New System.Drawing.Point(424, 71)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(72, 16)
        Me.Label274.TabIndex = 942
        Me.Label274.Text = "Epileptic?"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label244
        '
        Me.Label244.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label244.Location = New System.Drawing.Point(224, 10)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(256, 24)
        Me.Label244.TabIndex = 926
        Me.Label244.Text = "Pauper and Indigent Inhabitants"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label247
        '
        Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.Location = New System.Drawing.Point(504, 56)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(77, 32)
        Me.Label247.TabIndex = 922
        Me.Label247.Text = "Convicted of Crime?"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label262
        '
        Me.Label262.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label262.Location = New System.Drawing.Point(160, 184)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(64, 16)
        Me.Label262.TabIndex = 906
        Me.Label262.Text = "Husband"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label264
        '
        Me.Label264.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label264.Location = New System.Drawing.Point(271, 56)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(65, 32)
        Me.Label264.TabIndex = 904
        Me.Label264.Text = "Able Bodied?"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label265
        '
        Me.Label265.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label265.Location = New System.Drawing.Point(8, 32)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(105, 20)
        Me.Label265.TabIndex = 903
        Me.Label265.Text = "How Supported?"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDDD
        '
        Me.tabDDD.Controls.Add(Me.Details)
        Me.tabDDD.Controls.Add(Me.Homeless_Prisoners)
        Me.tabDDD.Controls.Add(Me.Deaf_Blind)
        Me.tabDDD.Controls.Add(Me.Disease_Idiots)
        Me.tabDDD.Controls.Add(Me.Paupers)
        Me.tabDDD.ItemSize = New System.Drawing.Size(44, 18)
        Me.tabDDD.Location = New System.Drawing.Point(0, 0)
        Me.tabDDD.Name = "tabDDD"
        Me.tabDDD.SelectedIndex = 0
        Me.tabDDD.Size = New System.Drawing.Size(704, 408)
        Me.tabDDD.TabIndex = 0
        '
        'frm1880DDDDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(696, 405)
        Me.Controls.Add(Me.tabDDD)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1880DDDDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1880DDDDetail"
        Me.Details.ResumeLayout(False)
        Me.cmsCombos.ResumeLayout(False)
        Me.Disease_Idiots.ResumeLayout(False)
        Me.Deaf_Blind.ResumeLayout(False)
        Me.Homeless_Prisoners.ResumeLayout(False)
        Me.Paupers.ResumeLayout(False)
        Me.tabDDD.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
