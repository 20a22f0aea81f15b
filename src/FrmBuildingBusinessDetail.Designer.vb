<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildingBusinessDetail
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildingBusinessDetail))
        Me.txtImprovements = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSoldTo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSalePrice = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDateSold = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPurchaseFrom = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPurchaseInstr = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPurchasePrice = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Page = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOR = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAptSuite = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDatePurchased = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAKA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'txtImprovements
        '
        Me.txtImprovements.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtImprovements.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtImprovements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImprovements.Location = New System.Drawing.Point(72, 168)
        Me.txtImprovements.Multiline = True
        Me.txtImprovements.Name = "txtImprovements"
        Me.txtImprovements.Size = New System.Drawing.Size(584, 40)
        Me.txtImprovements.TabIndex = 10
        Me.txtImprovements.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtImprovements.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(342, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 32)
        Me.Label16.TabIndex = 128
        Me.Label16.Text = "Sold To"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSoldTo
        '
        Me.txtSoldTo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSoldTo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSoldTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoldTo.Location = New System.Drawing.Point(384, 128)
        Me.txtSoldTo.Name = "txtSoldTo"
        Me.txtSoldTo.Size = New System.Drawing.Size(272, 22)
        Me.txtSoldTo.TabIndex = 9
        Me.txtSoldTo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSoldTo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtSoldTo.WordWrap = False
        '
        'txtSalePrice
        '
        Me.txtSalePrice.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSalePrice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSalePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalePrice.Location = New System.Drawing.Point(264, 128)
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.Size = New System.Drawing.Size(72, 22)
        Me.txtSalePrice.TabIndex = 8
        Me.txtSalePrice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSalePrice.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtSalePrice.WordWrap = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(216, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 32)
        Me.Label15.TabIndex = 127
        Me.Label15.Text = "Sale Price"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 32)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "Date Sold"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateSold
        '
        Me.txtDateSold.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDateSold.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDateSold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateSold.Location = New System.Drawing.Point(72, 128)
        Me.txtDateSold.Name = "txtDateSold"
        Me.txtDateSold.Size = New System.Drawing.Size(128, 22)
        Me.txtDateSold.TabIndex = 7
        Me.txtDateSold.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDateSold.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtDateSold.WordWrap = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(184, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 32)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "Purchased From"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPurchaseFrom
        '
        Me.txtPurchaseFrom.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPurchaseFrom.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPurchaseFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchaseFrom.Location = New System.Drawing.Point(264, 88)
        Me.txtPurchaseFrom.Name = "txtPurchaseFrom"
        Me.txtPurchaseFrom.Size = New System.Drawing.Size(392, 22)
        Me.txtPurchaseFrom.TabIndex = 6
        Me.txtPurchaseFrom.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPurchaseFrom.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPurchaseFrom.WordWrap = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(376, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 32)
        Me.Label12.TabIndex = 124
        Me.Label12.Text = "Purchase Instrument"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPurchaseInstr
        '
        Me.txtPurchaseInstr.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPurchaseInstr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPurchaseInstr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchaseInstr.Location = New System.Drawing.Point(456, 48)
        Me.txtPurchaseInstr.Name = "txtPurchaseInstr"
        Me.txtPurchaseInstr.Size = New System.Drawing.Size(200, 22)
        Me.txtPurchaseInstr.TabIndex = 4
        Me.txtPurchaseInstr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPurchaseInstr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPurchaseInstr.WordWrap = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(120, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 32)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "Date Purchased"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPurchasePrice
        '
        Me.txtPurchasePrice.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPurchasePrice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPurchasePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchasePrice.Location = New System.Drawing.Point(72, 88)
        Me.txtPurchasePrice.Name = "txtPurchasePrice"
        Me.txtPurchasePrice.Size = New System.Drawing.Size(104, 22)
        Me.txtPurchasePrice.TabIndex = 5
        Me.txtPurchasePrice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPurchasePrice.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPurchasePrice.WordWrap = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 32)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Purchase Price"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 32)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Improve-ments"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(520, 8)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(66, 16)
        Me.Page.TabIndex = 120
        Me.Page.Text = "Apt./Suite"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 224)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(485, 88)
        Me.txtRemarks.TabIndex = 11
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Remarks"
        '
        'txtOR
        '
        Me.txtOR.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOR.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOR.Location = New System.Drawing.Point(72, 48)
        Me.txtOR.Name = "txtOR"
        Me.txtOR.Size = New System.Drawing.Size(40, 22)
        Me.txtOR.TabIndex = 2
        Me.txtOR.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtOR.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 32)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "Owned or Rented"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 32)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "Business Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAptSuite
        '
        Me.txtAptSuite.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAptSuite.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAptSuite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAptSuite.Location = New System.Drawing.Point(592, 8)
        Me.txtAptSuite.Name = "txtAptSuite"
        Me.txtAptSuite.Size = New System.Drawing.Size(64, 22)
        Me.txtAptSuite.TabIndex = 1
        Me.txtAptSuite.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAptSuite.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtAptSuite.WordWrap = False
        '
        'txtDatePurchased
        '
        Me.txtDatePurchased.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDatePurchased.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDatePurchased.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatePurchased.Location = New System.Drawing.Point(200, 48)
        Me.txtDatePurchased.Name = "txtDatePurchased"
        Me.txtDatePurchased.Size = New System.Drawing.Size(168, 22)
        Me.txtDatePurchased.TabIndex = 3
        Me.txtDatePurchased.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDatePurchased.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtDatePurchased.WordWrap = False
        '
        'txtAKA
        '
        Me.txtAKA.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAKA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAKA.Location = New System.Drawing.Point(72, 8)
        Me.txtAKA.Name = "txtAKA"
        Me.txtAKA.Size = New System.Drawing.Size(440, 20)
        Me.txtAKA.TabIndex = 0
        Me.txtAKA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAKA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(575, 240)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 130
        Me.btnExit.Text = "Ok"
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
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(575, 284)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 129
        Me.btnCancel.Text = "Cancel"
        '
        'frmBuildingBusinessDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 317)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAKA)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtSoldTo)
        Me.Controls.Add(Me.txtSalePrice)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDateSold)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPurchaseFrom)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPurchaseInstr)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPurchasePrice)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtOR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAptSuite)
        Me.Controls.Add(Me.txtDatePurchased)
        Me.Controls.Add(Me.txtImprovements)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBuildingBusinessDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtImprovements As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSoldTo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSalePrice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDateSold As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPurchasePrice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDatePurchased As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAKA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPurchaseFrom As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPurchaseInstr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtAptSuite As Janus.Windows.GridEX.EditControls.EditBox
#End Region

End Class
