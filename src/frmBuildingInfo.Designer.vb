Option Strict Off
Option Explicit On
Partial Class frmBuildingInfo
#Region "Windows Form Designer generated code "
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildingInfo))
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmdExit = New Janus.Windows.EditControls.UIButton()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.txtSignStatement = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtOriginalOwner = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtHistoricalSign = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTitle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMaps = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHistory = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFeatures = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOther = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRoof = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtWalls = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFoundation = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOwnership = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCurrFunction = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHistFunction = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOtherName = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiButton2 = New Janus.Windows.EditControls.UIButton()
        Me.SuspendLayout()
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = resources.GetString("OleDbDeleteCommand1.CommandText")
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_PersonalFileID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PersonalFileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Current_Function", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Current Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Current_Function1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Current Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Foundation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Foundation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Foundation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Foundation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Function", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Function1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historical_Significance", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historical Significance", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historical_Significance1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historical Significance", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Maps", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maps", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Maps1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maps", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Original_Owner", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Original Owner", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Original_Owner1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Original Owner", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Buildings_Features", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Buildings/Features", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Buildings_Features1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Buildings/Features", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Ownership", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ownership", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Ownership1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ownership", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Roof", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Roof", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Roof1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Roof", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Walls", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Walls", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Walls1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Walls", System.Data.DataRowVersion.Original, Nothing)})
        '
        'txtPersonalFileID
        '
        Me.txtPersonalFileID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.Enabled = False
        Me.txtPersonalFileID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPersonalFileID.Location = New System.Drawing.Point(80, 8)
        Me.txtPersonalFileID.Name = "txtPersonalFileID"
        Me.txtPersonalFileID.Size = New System.Drawing.Size(88, 22)
        Me.txtPersonalFileID.TabIndex = 495
        Me.txtPersonalFileID.TabStop = False
        Me.txtPersonalFileID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersonalFileID.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cmdExit
        '
        Me.cmdExit.ImageIndex = 0
        Me.cmdExit.Location = New System.Drawing.Point(36, 557)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(35, 35)
        Me.cmdExit.TabIndex = 471
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("PersonalFileID", System.Data.OleDb.OleDbType.VarWChar, 50, "PersonalFileID"), New System.Data.OleDb.OleDbParameter("Historic_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Historic Name"), New System.Data.OleDb.OleDbParameter("Other_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Other Name"), New System.Data.OleDb.OleDbParameter("Historic_Function", System.Data.OleDb.OleDbType.VarWChar, 50, "Historic Function"), New System.Data.OleDb.OleDbParameter("Current_Function", System.Data.OleDb.OleDbType.VarWChar, 50, "Current Function"), New System.Data.OleDb.OleDbParameter("Ownership", System.Data.OleDb.OleDbType.VarWChar, 50, "Ownership"), New System.Data.OleDb.OleDbParameter("Foundation", System.Data.OleDb.OleDbType.VarWChar, 50, "Foundation"), New System.Data.OleDb.OleDbParameter("Walls", System.Data.OleDb.OleDbType.VarWChar, 50, "Walls"), New System.Data.OleDb.OleDbParameter("Roof", System.Data.OleDb.OleDbType.VarWChar, 50, "Roof"), New System.Data.OleDb.OleDbParameter("Other", System.Data.OleDb.OleDbType.VarWChar, 50, "Other"), New System.Data.OleDb.OleDbParameter("Other_Buildings_Features", System.Data.OleDb.OleDbType.VarWChar, 255, "Other Buildings/Features"), New System.Data.OleDb.OleDbParameter("Original_Owner", System.Data.OleDb.OleDbType.VarWChar, 50, "Original Owner"), New System.Data.OleDb.OleDbParameter("Historical_Significance", System.Data.OleDb.OleDbType.VarWChar, 255, "Historical Significance"), New System.Data.OleDb.OleDbParameter("Significance_Statement", System.Data.OleDb.OleDbType.VarWChar, 0, "Significance Statement"), New System.Data.OleDb.OleDbParameter("Title_Search", System.Data.OleDb.OleDbType.VarWChar, 0, "Title Search"), New System.Data.OleDb.OleDbParameter("History", System.Data.OleDb.OleDbType.VarWChar, 0, "History"), New System.Data.OleDb.OleDbParameter("Maps", System.Data.OleDb.OleDbType.VarWChar, 255, "Maps"), New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"), New System.Data.OleDb.OleDbParameter("Original_PersonalFileID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PersonalFileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Current_Function", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Current Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Current_Function1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Current Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Foundation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Foundation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Foundation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Foundation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Function", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Function1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Function", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historic_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historic Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historical_Significance", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historical Significance", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Historical_Significance1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Historical Significance", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Maps", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maps", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Maps1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maps", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Original_Owner", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Original Owner", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Original_Owner1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Original Owner", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Buildings_Features", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Buildings/Features", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Buildings_Features1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Buildings/Features", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Other_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Other Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Ownership", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ownership", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Ownership1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ownership", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Roof", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Roof", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Roof1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Roof", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Walls", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Walls", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Walls1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Walls", System.Data.DataRowVersion.Original, Nothing)})
        '
        'txtSignStatement
        '
        Me.txtSignStatement.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSignStatement.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSignStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignStatement.Location = New System.Drawing.Point(80, 432)
        Me.txtSignStatement.Multiline = True
        Me.txtSignStatement.Name = "txtSignStatement"
        Me.txtSignStatement.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSignStatement.Size = New System.Drawing.Size(600, 48)
        Me.txtSignStatement.TabIndex = 14
        Me.txtSignStatement.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSignStatement.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 432)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 32)
        Me.Label17.TabIndex = 491
        Me.Label17.Text = "Sig. Statement"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOriginalOwner
        '
        Me.txtOriginalOwner.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOriginalOwner.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOriginalOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOriginalOwner.Location = New System.Drawing.Point(80, 360)
        Me.txtOriginalOwner.Name = "txtOriginalOwner"
        Me.txtOriginalOwner.Size = New System.Drawing.Size(600, 22)
        Me.txtOriginalOwner.TabIndex = 12
        Me.txtOriginalOwner.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOriginalOwner.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 352)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 32)
        Me.Label16.TabIndex = 490
        Me.Label16.Text = "Original Owner"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHistoricalSign
        '
        Me.txtHistoricalSign.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHistoricalSign.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHistoricalSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoricalSign.Location = New System.Drawing.Point(80, 392)
        Me.txtHistoricalSign.Multiline = True
        Me.txtHistoricalSign.Name = "txtHistoricalSign"
        Me.txtHistoricalSign.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtHistoricalSign.Size = New System.Drawing.Size(600, 32)
        Me.txtHistoricalSign.TabIndex = 13
        Me.txtHistoricalSign.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHistoricalSign.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 392)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 32)
        Me.Label15.TabIndex = 489
        Me.Label15.Text = "Historical Sig."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitle
        '
        Me.txtTitle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(80, 304)
        Me.txtTitle.Multiline = True
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtTitle.Size = New System.Drawing.Size(600, 48)
        Me.txtTitle.TabIndex = 11
        Me.txtTitle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitle.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 304)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 32)
        Me.Label14.TabIndex = 488
        Me.Label14.Text = "Title Search"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaps
        '
        Me.txtMaps.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaps.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaps.Location = New System.Drawing.Point(80, 272)
        Me.txtMaps.Multiline = True
        Me.txtMaps.Name = "txtMaps"
        Me.txtMaps.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtMaps.Size = New System.Drawing.Size(600, 24)
        Me.txtMaps.TabIndex = 10
        Me.txtMaps.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaps.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 487
        Me.Label13.Text = "Maps"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHistory
        '
        Me.txtHistory.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHistory.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistory.Location = New System.Drawing.Point(80, 232)
        Me.txtHistory.Multiline = True
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtHistory.Size = New System.Drawing.Size(600, 32)
        Me.txtHistory.TabIndex = 9
        Me.txtHistory.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHistory.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 486
        Me.Label12.Text = "History"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(384, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 16)
        Me.Label11.TabIndex = 485
        Me.Label11.Text = "Other Buildings/Features:"
        '
        'txtFeatures
        '
        Me.txtFeatures.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeatures.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeatures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeatures.Location = New System.Drawing.Point(384, 200)
        Me.txtFeatures.Multiline = True
        Me.txtFeatures.Name = "txtFeatures"
        Me.txtFeatures.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtFeatures.Size = New System.Drawing.Size(296, 24)
        Me.txtFeatures.TabIndex = 8
        Me.txtFeatures.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFeatures.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOther
        '
        Me.txtOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(80, 200)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(296, 22)
        Me.txtOther.TabIndex = 7
        Me.txtOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 483
        Me.Label9.Text = "Other"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRoof
        '
        Me.txtRoof.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRoof.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRoof.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoof.Location = New System.Drawing.Point(80, 168)
        Me.txtRoof.Name = "txtRoof"
        Me.txtRoof.Size = New System.Drawing.Size(296, 22)
        Me.txtRoof.TabIndex = 6
        Me.txtRoof.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRoof.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 482
        Me.Label8.Text = "Roof"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWalls
        '
        Me.txtWalls.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWalls.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWalls.Location = New System.Drawing.Point(80, 136)
        Me.txtWalls.Name = "txtWalls"
        Me.txtWalls.Size = New System.Drawing.Size(296, 22)
        Me.txtWalls.TabIndex = 5
        Me.txtWalls.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWalls.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 481
        Me.Label7.Text = "Walls"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoundation
        '
        Me.txtFoundation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFoundation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFoundation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoundation.Location = New System.Drawing.Point(80, 104)
        Me.txtFoundation.Name = "txtFoundation"
        Me.txtFoundation.Size = New System.Drawing.Size(296, 22)
        Me.txtFoundation.TabIndex = 3
        Me.txtFoundation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFoundation.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 32)
        Me.Label6.TabIndex = 480
        Me.Label6.Text = "Found- ation"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(384, 104)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDescription.Size = New System.Drawing.Size(296, 56)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOwnership
        '
        Me.txtOwnership.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOwnership.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOwnership.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOwnership.Location = New System.Drawing.Point(80, 72)
        Me.txtOwnership.Name = "txtOwnership"
        Me.txtOwnership.Size = New System.Drawing.Size(296, 22)
        Me.txtOwnership.TabIndex = 2
        Me.txtOwnership.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOwnership.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 32)
        Me.Label4.TabIndex = 476
        Me.Label4.Text = "Owner- ship"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrFunction
        '
        Me.txtCurrFunction.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCurrFunction.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCurrFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrFunction.Location = New System.Drawing.Point(384, 8)
        Me.txtCurrFunction.Name = "txtCurrFunction"
        Me.txtCurrFunction.Size = New System.Drawing.Size(296, 22)
        Me.txtCurrFunction.TabIndex = 0
        Me.txtCurrFunction.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCurrFunction.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(256, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 475
        Me.Label3.Text = "Current Function"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHistFunction
        '
        Me.txtHistFunction.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHistFunction.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHistFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistFunction.Location = New System.Drawing.Point(80, 40)
        Me.txtHistFunction.Name = "txtHistFunction"
        Me.txtHistFunction.Size = New System.Drawing.Size(600, 22)
        Me.txtHistFunction.TabIndex = 1
        Me.txtHistFunction.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHistFunction.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 32)
        Me.Label2.TabIndex = 474
        Me.Label2.Text = "Historic Function"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOtherName
        '
        Me.txtOtherName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherName.Location = New System.Drawing.Point(444, -35)
        Me.txtOtherName.Name = "txtOtherName"
        Me.txtOtherName.Size = New System.Drawing.Size(240, 22)
        Me.txtOtherName.TabIndex = 454
        Me.txtOtherName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(380, -43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 43)
        Me.Label1.TabIndex = 473
        Me.Label1.Text = "Other Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(12, -43)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 43)
        Me.Label36.TabIndex = 472
        Me.Label36.Text = "Historic Name"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = resources.GetString("OleDbSelectCommand1.CommandText")
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = resources.GetString("OleDbInsertCommand1.CommandText")
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("PersonalFileID", System.Data.OleDb.OleDbType.VarWChar, 50, "PersonalFileID"), New System.Data.OleDb.OleDbParameter("Historic_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Historic Name"), New System.Data.OleDb.OleDbParameter("Other_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Other Name"), New System.Data.OleDb.OleDbParameter("Historic_Function", System.Data.OleDb.OleDbType.VarWChar, 50, "Historic Function"), New System.Data.OleDb.OleDbParameter("Current_Function", System.Data.OleDb.OleDbType.VarWChar, 50, "Current Function"), New System.Data.OleDb.OleDbParameter("Ownership", System.Data.OleDb.OleDbType.VarWChar, 50, "Ownership"), New System.Data.OleDb.OleDbParameter("Foundation", System.Data.OleDb.OleDbType.VarWChar, 50, "Foundation"), New System.Data.OleDb.OleDbParameter("Walls", System.Data.OleDb.OleDbType.VarWChar, 50, "Walls"), New System.Data.OleDb.OleDbParameter("Roof", System.Data.OleDb.OleDbType.VarWChar, 50, "Roof"), New System.Data.OleDb.OleDbParameter("Other", System.Data.OleDb.OleDbType.VarWChar, 50, "Other"), New System.Data.OleDb.OleDbParameter("Other_Buildings_Features", System.Data.OleDb.OleDbType.VarWChar, 255, "Other Buildings/Features"), New System.Data.OleDb.OleDbParameter("Original_Owner", System.Data.OleDb.OleDbType.VarWChar, 50, "Original Owner"), New System.Data.OleDb.OleDbParameter("Historical_Significance", System.Data.OleDb.OleDbType.VarWChar, 255, "Historical Significance"), New System.Data.OleDb.OleDbParameter("Significance_Statement", System.Data.OleDb.OleDbType.VarWChar, 0, "Significance Statement"), New System.Data.OleDb.OleDbParameter("Title_Search", System.Data.OleDb.OleDbType.VarWChar, 0, "Title Search"), New System.Data.OleDb.OleDbParameter("History", System.Data.OleDb.OleDbType.VarWChar, 0, "History"), New System.Data.OleDb.OleDbParameter("Maps", System.Data.OleDb.OleDbType.VarWChar, 255, "Maps"), New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description")})
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 496
        Me.Label5.Text = "ID:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(384, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 20)
        Me.Label10.TabIndex = 477
        Me.Label10.Text = "Description"
        '
        'UiButton1
        '
        Me.UiButton1.HotImageIndex = 3
        Me.UiButton1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.UiButton1.ImageIndex = 2
        Me.UiButton1.ImageList = Me.ImageList2
        Me.UiButton1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiButton1.Location = New System.Drawing.Point(240, 489)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(81, 28)
        Me.UiButton1.TabIndex = 498
        Me.UiButton1.Text = "Ok"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        '
        'UiButton2
        '
        Me.UiButton2.HotImageIndex = 1
        Me.UiButton2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.UiButton2.ImageIndex = 0
        Me.UiButton2.ImageList = Me.ImageList2
        Me.UiButton2.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiButton2.Location = New System.Drawing.Point(367, 489)
        Me.UiButton2.Name = "UiButton2"
        Me.UiButton2.Size = New System.Drawing.Size(81, 28)
        Me.UiButton2.TabIndex = 497
        Me.UiButton2.Text = "Cancel"
        '
        'frmBuildingInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 525)
        Me.Controls.Add(Me.UiButton1)
        Me.Controls.Add(Me.UiButton2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtSignStatement)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtOriginalOwner)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtHistoricalSign)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtMaps)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtHistory)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtFeatures)
        Me.Controls.Add(Me.txtOther)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtRoof)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtWalls)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFoundation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtOwnership)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCurrFunction)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHistFunction)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtOtherName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtPersonalFileID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBuildingInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Building History"
        Me.ResumeLayout(False)

    End Sub
#End Region 
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmdExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMaps As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtHistory As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFeatures As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRoof As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtWalls As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFoundation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOwnership As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCurrFunction As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOtherName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSignStatement As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOriginalOwner As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHistoricalSign As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents UiButton2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtHistFunction As Janus.Windows.GridEX.EditControls.EditBox
End Class
