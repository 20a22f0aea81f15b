<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaInfo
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.btnClose = New Janus.Windows.EditControls.UIButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFileCreation = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFileModified = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFileSize = New System.Windows.Forms.Label()
        Me.vtMediaInfo = New Clooz.CloozVirtualTree()
        Me.Column1 = New Infralution.Controls.VirtualTree.Column()
        Me.Column2 = New Infralution.Controls.VirtualTree.Column()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vtMediaInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File:"
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(48, 9)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(39, 13)
        Me.lblFilePath.TabIndex = 1
        Me.lblFilePath.Text = "Label2"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(615, 347)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(574, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 172)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(574, 276)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "File Created:"
        '
        'lblFileCreation
        '
        Me.lblFileCreation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileCreation.AutoSize = True
        Me.lblFileCreation.Location = New System.Drawing.Point(644, 276)
        Me.lblFileCreation.Name = "lblFileCreation"
        Me.lblFileCreation.Size = New System.Drawing.Size(39, 13)
        Me.lblFileCreation.TabIndex = 25
        Me.lblFileCreation.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(574, 299)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Last Modified:"
        '
        'lblFileModified
        '
        Me.lblFileModified.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileModified.AutoSize = True
        Me.lblFileModified.Location = New System.Drawing.Point(644, 299)
        Me.lblFileModified.Name = "lblFileModified"
        Me.lblFileModified.Size = New System.Drawing.Size(39, 13)
        Me.lblFileModified.TabIndex = 27
        Me.lblFileModified.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(574, 321)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Size:"
        '
        'lblFileSize
        '
        Me.lblFileSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileSize.AutoSize = True
        Me.lblFileSize.Location = New System.Drawing.Point(644, 321)
        Me.lblFileSize.Name = "lblFileSize"
        Me.lblFileSize.Size = New System.Drawing.Size(39, 13)
        Me.lblFileSize.TabIndex = 29
        Me.lblFileSize.Text = "Label7"
        '
        'vtMediaInfo
        '
        Me.vtMediaInfo.AllowDrop = False
        Me.vtMediaInfo.AllowIndividualRowResize = False
        Me.vtMediaInfo.AllowMultiSelect = False
        Me.vtMediaInfo.AllowRowResize = False
        Me.vtMediaInfo.AllowUserPinnedColumns = False
        Me.vtMediaInfo.AllowUserShowHideColumns = False
        Me.vtMediaInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vtMediaInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtMediaInfo.Columns.Add(Me.Column1)
        Me.vtMediaInfo.Columns.Add(Me.Column2)
        Me.vtMediaInfo.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtMediaInfo.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtMediaInfo.Location = New System.Drawing.Point(13, 30)
        Me.vtMediaInfo.MainColumn = Me.Column1
        Me.vtMediaInfo.Name = "vtMediaInfo"
        Me.vtMediaInfo.RowEvenStyle.BorderColor = System.Drawing.Color.AliceBlue
        Me.vtMediaInfo.RowOddStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.vtMediaInfo.ShowRootRow = False
        Me.vtMediaInfo.Size = New System.Drawing.Size(545, 340)
        Me.vtMediaInfo.TabIndex = 22
        '
        'Column1
        '
        Me.Column1.Caption = "Media ID / Field"
        Me.Column1.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.All
        Me.Column1.Hidable = False
        Me.Column1.Movable = False
        Me.Column1.Name = "Column1"
        Me.Column1.Selectable = False
        Me.Column1.Sortable = False
        Me.Column1.Width = 200
        '
        'Column2
        '
        Me.Column2.Caption = "Image or Document Type  /  Data"
        Me.Column2.Hidable = False
        Me.Column2.Movable = False
        Me.Column2.Name = "Column2"
        Me.Column2.Selectable = False
        Me.Column2.Sortable = False
        Me.Column2.Width = 325
        '
        'frmMediaInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 382)
        Me.Controls.Add(Me.lblFileSize)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblFileModified)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblFileCreation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.vtMediaInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMediaInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Media Information"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vtMediaInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents btnClose As Janus.Windows.EditControls.UIButton
    Friend WithEvents vtMediaInfo As Clooz.CloozVirtualTree
    Friend WithEvents Column1 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents Column2 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFileCreation As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblFileModified As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFileSize As System.Windows.Forms.Label
End Class
