Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem9 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem10 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem11 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem12 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem13 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem14 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem15 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem16 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem17 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem18 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem19 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem20 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem21 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem22 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem23 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem24 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem25 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem26 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem27 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem28 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem29 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem30 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSearchString1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmdSearch = New Janus.Windows.EditControls.UIButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.UiRadioButtonAll = New Janus.Windows.EditControls.UIRadioButton
        Me.UiRadioButtonAny = New Janus.Windows.EditControls.UIRadioButton
        Me.txtSearchString2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString4 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString6 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString7 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString8 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString9 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSearchString10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.UiCheckBox1 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox2 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox3 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox4 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox5 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox6 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox7 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox8 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox9 = New Janus.Windows.EditControls.UICheckBox
        Me.UiCheckBox10 = New Janus.Windows.EditControls.UICheckBox
        Me.UiComboBox1 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox2 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox3 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox4 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox5 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox6 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox7 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox8 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox9 = New Janus.Windows.EditControls.UIComboBox
        Me.UiComboBox10 = New Janus.Windows.EditControls.UIComboBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(379, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Text to search for"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSearchString1
        '
        Me.txtSearchString1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString1.Location = New System.Drawing.Point(338, 122)
        Me.txtSearchString1.Name = "txtSearchString1"
        Me.txtSearchString1.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString1.TabIndex = 3
        Me.txtSearchString1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString1.Visible = False
        Me.txtSearchString1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(388, 22)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(80, 20)
        Me.cmdSearch.TabIndex = 31
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select fields to search in"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(388, 46)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 20)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.UiRadioButtonAll)
        Me.UiGroupBox1.Controls.Add(Me.UiRadioButtonAny)
        Me.UiGroupBox1.Location = New System.Drawing.Point(16, 3)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(273, 76)
        Me.UiGroupBox1.TabIndex = 0
        '
        'UiRadioButtonAll
        '
        Me.UiRadioButtonAll.Checked = True
        Me.UiRadioButtonAll.Location = New System.Drawing.Point(25, 45)
        Me.UiRadioButtonAll.Name = "UiRadioButtonAll"
        Me.UiRadioButtonAll.Size = New System.Drawing.Size(190, 23)
        Me.UiRadioButtonAll.TabIndex = 1
        Me.UiRadioButtonAll.Text = "ALL of the selected fields match"
        '
        'UiRadioButtonAny
        '
        Me.UiRadioButtonAny.Location = New System.Drawing.Point(25, 14)
        Me.UiRadioButtonAny.Name = "UiRadioButtonAny"
        Me.UiRadioButtonAny.Size = New System.Drawing.Size(231, 23)
        Me.UiRadioButtonAny.TabIndex = 0
        Me.UiRadioButtonAny.TabStop = False
        Me.UiRadioButtonAny.Text = "At least one of the selected fields match"
        '
        'txtSearchString2
        '
        Me.txtSearchString2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString2.Location = New System.Drawing.Point(338, 148)
        Me.txtSearchString2.Name = "txtSearchString2"
        Me.txtSearchString2.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString2.TabIndex = 6
        Me.txtSearchString2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString2.Visible = False
        Me.txtSearchString2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString3
        '
        Me.txtSearchString3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString3.Location = New System.Drawing.Point(338, 174)
        Me.txtSearchString3.Name = "txtSearchString3"
        Me.txtSearchString3.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString3.TabIndex = 9
        Me.txtSearchString3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString3.Visible = False
        Me.txtSearchString3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString4
        '
        Me.txtSearchString4.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString4.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString4.Location = New System.Drawing.Point(338, 200)
        Me.txtSearchString4.Name = "txtSearchString4"
        Me.txtSearchString4.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString4.TabIndex = 12
        Me.txtSearchString4.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString4.Visible = False
        Me.txtSearchString4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString5
        '
        Me.txtSearchString5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString5.Location = New System.Drawing.Point(338, 226)
        Me.txtSearchString5.Name = "txtSearchString5"
        Me.txtSearchString5.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString5.TabIndex = 15
        Me.txtSearchString5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString5.Visible = False
        Me.txtSearchString5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString6
        '
        Me.txtSearchString6.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString6.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString6.Location = New System.Drawing.Point(338, 252)
        Me.txtSearchString6.Name = "txtSearchString6"
        Me.txtSearchString6.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString6.TabIndex = 18
        Me.txtSearchString6.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString6.Visible = False
        Me.txtSearchString6.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString7
        '
        Me.txtSearchString7.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString7.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString7.Location = New System.Drawing.Point(338, 278)
        Me.txtSearchString7.Name = "txtSearchString7"
        Me.txtSearchString7.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString7.TabIndex = 21
        Me.txtSearchString7.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString7.Visible = False
        Me.txtSearchString7.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString8
        '
        Me.txtSearchString8.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString8.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString8.Location = New System.Drawing.Point(338, 304)
        Me.txtSearchString8.Name = "txtSearchString8"
        Me.txtSearchString8.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString8.TabIndex = 24
        Me.txtSearchString8.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString8.Visible = False
        Me.txtSearchString8.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString9
        '
        Me.txtSearchString9.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString9.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString9.Location = New System.Drawing.Point(338, 330)
        Me.txtSearchString9.Name = "txtSearchString9"
        Me.txtSearchString9.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString9.TabIndex = 27
        Me.txtSearchString9.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString9.Visible = False
        Me.txtSearchString9.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSearchString10
        '
        Me.txtSearchString10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchString10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchString10.Location = New System.Drawing.Point(338, 356)
        Me.txtSearchString10.Name = "txtSearchString10"
        Me.txtSearchString10.Size = New System.Drawing.Size(168, 20)
        Me.txtSearchString10.TabIndex = 30
        Me.txtSearchString10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchString10.Visible = False
        Me.txtSearchString10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'UiCheckBox1
        '
        Me.UiCheckBox1.Location = New System.Drawing.Point(13, 122)
        Me.UiCheckBox1.Name = "UiCheckBox1"
        Me.UiCheckBox1.Size = New System.Drawing.Size(173, 23)
        Me.UiCheckBox1.TabIndex = 1
        Me.UiCheckBox1.Visible = False
        '
        'UiCheckBox2
        '
        Me.UiCheckBox2.Location = New System.Drawing.Point(13, 148)
        Me.UiCheckBox2.Name = "UiCheckBox2"
        Me.UiCheckBox2.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox2.TabIndex = 4
        Me.UiCheckBox2.Visible = False
        '
        'UiCheckBox3
        '
        Me.UiCheckBox3.Location = New System.Drawing.Point(13, 174)
        Me.UiCheckBox3.Name = "UiCheckBox3"
        Me.UiCheckBox3.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox3.TabIndex = 7
        Me.UiCheckBox3.Visible = False
        '
        'UiCheckBox4
        '
        Me.UiCheckBox4.Location = New System.Drawing.Point(13, 200)
        Me.UiCheckBox4.Name = "UiCheckBox4"
        Me.UiCheckBox4.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox4.TabIndex = 10
        Me.UiCheckBox4.Visible = False
        '
        'UiCheckBox5
        '
        Me.UiCheckBox5.Location = New System.Drawing.Point(13, 226)
        Me.UiCheckBox5.Name = "UiCheckBox5"
        Me.UiCheckBox5.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox5.TabIndex = 13
        Me.UiCheckBox5.Visible = False
        '
        'UiCheckBox6
        '
        Me.UiCheckBox6.Location = New System.Drawing.Point(13, 252)
        Me.UiCheckBox6.Name = "UiCheckBox6"
        Me.UiCheckBox6.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox6.TabIndex = 16
        Me.UiCheckBox6.Visible = False
        '
        'UiCheckBox7
        '
        Me.UiCheckBox7.Location = New System.Drawing.Point(13, 278)
        Me.UiCheckBox7.Name = "UiCheckBox7"
        Me.UiCheckBox7.Size = New System.Drawing.Size(171, 23)
        Me.UiCheckBox7.TabIndex = 19
        Me.UiCheckBox7.Visible = False
        '
        'UiCheckBox8
        '
        Me.UiCheckBox8.Location = New System.Drawing.Point(13, 304)
        Me.UiCheckBox8.Name = "UiCheckBox8"
        Me.UiCheckBox8.Size = New System.Drawing.Size(173, 23)
        Me.UiCheckBox8.TabIndex = 22
        Me.UiCheckBox8.Visible = False
        '
        'UiCheckBox9
        '
        Me.UiCheckBox9.Location = New System.Drawing.Point(13, 330)
        Me.UiCheckBox9.Name = "UiCheckBox9"
        Me.UiCheckBox9.Size = New System.Drawing.Size(173, 23)
        Me.UiCheckBox9.TabIndex = 25
        Me.UiCheckBox9.Visible = False
        '
        'UiCheckBox10
        '
        Me.UiCheckBox10.Location = New System.Drawing.Point(13, 356)
        Me.UiCheckBox10.Name = "UiCheckBox10"
        Me.UiCheckBox10.Size = New System.Drawing.Size(173, 23)
        Me.UiCheckBox10.TabIndex = 28
        Me.UiCheckBox10.Visible = False
        '
        'UiComboBox1
        '
        Me.UiComboBox1.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.Text = "Starts With"
        UiComboBoxItem1.Value = "BeginsWith"
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.Text = "Contains"
        UiComboBoxItem2.Value = "Contains"
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.Text = "Equals"
        UiComboBoxItem3.Value = "Equals"
        Me.UiComboBox1.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3})
        Me.UiComboBox1.Location = New System.Drawing.Point(199, 122)
        Me.UiComboBox1.Name = "UiComboBox1"
        Me.UiComboBox1.SelectedIndex = 1
        Me.UiComboBox1.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox1.TabIndex = 2
        Me.UiComboBox1.Text = "Contains"
        Me.UiComboBox1.Visible = False
        '
        'UiComboBox2
        '
        Me.UiComboBox2.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.Text = "Starts With"
        UiComboBoxItem5.FormatStyle.Alpha = 0
        UiComboBoxItem5.Text = "Contains"
        UiComboBoxItem6.FormatStyle.Alpha = 0
        UiComboBoxItem6.Text = "Equals"
        Me.UiComboBox2.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem4, UiComboBoxItem5, UiComboBoxItem6})
        Me.UiComboBox2.Location = New System.Drawing.Point(199, 148)
        Me.UiComboBox2.Name = "UiComboBox2"
        Me.UiComboBox2.SelectedIndex = 1
        Me.UiComboBox2.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox2.TabIndex = 5
        Me.UiComboBox2.Text = "Contains"
        Me.UiComboBox2.Visible = False
        '
        'UiComboBox3
        '
        Me.UiComboBox3.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem7.FormatStyle.Alpha = 0
        UiComboBoxItem7.Text = "Starts With"
        UiComboBoxItem8.FormatStyle.Alpha = 0
        UiComboBoxItem8.Text = "Contains"
        UiComboBoxItem9.FormatStyle.Alpha = 0
        UiComboBoxItem9.Text = "Equals"
        Me.UiComboBox3.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem7, UiComboBoxItem8, UiComboBoxItem9})
        Me.UiComboBox3.Location = New System.Drawing.Point(199, 174)
        Me.UiComboBox3.Name = "UiComboBox3"
        Me.UiComboBox3.SelectedIndex = 1
        Me.UiComboBox3.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox3.TabIndex = 8
        Me.UiComboBox3.Text = "Contains"
        Me.UiComboBox3.Visible = False
        '
        'UiComboBox4
        '
        Me.UiComboBox4.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem10.FormatStyle.Alpha = 0
        UiComboBoxItem10.Text = "Starts With"
        UiComboBoxItem11.FormatStyle.Alpha = 0
        UiComboBoxItem11.Text = "Contains"
        UiComboBoxItem12.FormatStyle.Alpha = 0
        UiComboBoxItem12.Text = "Equals"
        Me.UiComboBox4.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem10, UiComboBoxItem11, UiComboBoxItem12})
        Me.UiComboBox4.Location = New System.Drawing.Point(199, 200)
        Me.UiComboBox4.Name = "UiComboBox4"
        Me.UiComboBox4.SelectedIndex = 1
        Me.UiComboBox4.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox4.TabIndex = 11
        Me.UiComboBox4.Text = "Contains"
        Me.UiComboBox4.Visible = False
        '
        'UiComboBox5
        '
        Me.UiComboBox5.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem13.FormatStyle.Alpha = 0
        UiComboBoxItem13.Text = "Starts With"
        UiComboBoxItem14.FormatStyle.Alpha = 0
        UiComboBoxItem14.Text = "Contains"
        UiComboBoxItem15.FormatStyle.Alpha = 0
        UiComboBoxItem15.Text = "Equals"
        Me.UiComboBox5.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem13, UiComboBoxItem14, UiComboBoxItem15})
        Me.UiComboBox5.Location = New System.Drawing.Point(199, 226)
        Me.UiComboBox5.Name = "UiComboBox5"
        Me.UiComboBox5.SelectedIndex = 1
        Me.UiComboBox5.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox5.TabIndex = 14
        Me.UiComboBox5.Text = "Contains"
        Me.UiComboBox5.Visible = False
        '
        'UiComboBox6
        '
        Me.UiComboBox6.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem16.FormatStyle.Alpha = 0
        UiComboBoxItem16.Text = "Starts With"
        UiComboBoxItem17.FormatStyle.Alpha = 0
        UiComboBoxItem17.Text = "Contains"
        UiComboBoxItem18.FormatStyle.Alpha = 0
        UiComboBoxItem18.Text = "Equals"
        Me.UiComboBox6.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem16, UiComboBoxItem17, UiComboBoxItem18})
        Me.UiComboBox6.Location = New System.Drawing.Point(199, 252)
        Me.UiComboBox6.Name = "UiComboBox6"
        Me.UiComboBox6.SelectedIndex = 1
        Me.UiComboBox6.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox6.TabIndex = 17
        Me.UiComboBox6.Text = "Contains"
        Me.UiComboBox6.Visible = False
        '
        'UiComboBox7
        '
        Me.UiComboBox7.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem19.FormatStyle.Alpha = 0
        UiComboBoxItem19.Text = "Starts With"
        UiComboBoxItem20.FormatStyle.Alpha = 0
        UiComboBoxItem20.Text = "Contains"
        UiComboBoxItem21.FormatStyle.Alpha = 0
        UiComboBoxItem21.Text = "Equals"
        Me.UiComboBox7.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem19, UiComboBoxItem20, UiComboBoxItem21})
        Me.UiComboBox7.Location = New System.Drawing.Point(199, 278)
        Me.UiComboBox7.Name = "UiComboBox7"
        Me.UiComboBox7.SelectedIndex = 1
        Me.UiComboBox7.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox7.TabIndex = 20
        Me.UiComboBox7.Text = "Contains"
        Me.UiComboBox7.Visible = False
        '
        'UiComboBox8
        '
        Me.UiComboBox8.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem22.FormatStyle.Alpha = 0
        UiComboBoxItem22.Text = "Starts With"
        UiComboBoxItem23.FormatStyle.Alpha = 0
        UiComboBoxItem23.Text = "Contains"
        UiComboBoxItem24.FormatStyle.Alpha = 0
        UiComboBoxItem24.Text = "Equals"
        Me.UiComboBox8.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem22, UiComboBoxItem23, UiComboBoxItem24})
        Me.UiComboBox8.Location = New System.Drawing.Point(199, 304)
        Me.UiComboBox8.Name = "UiComboBox8"
        Me.UiComboBox8.SelectedIndex = 1
        Me.UiComboBox8.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox8.TabIndex = 23
        Me.UiComboBox8.Text = "Contains"
        Me.UiComboBox8.Visible = False
        '
        'UiComboBox9
        '
        Me.UiComboBox9.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem25.FormatStyle.Alpha = 0
        UiComboBoxItem25.Text = "Starts With"
        UiComboBoxItem26.FormatStyle.Alpha = 0
        UiComboBoxItem26.Text = "Contains"
        UiComboBoxItem27.FormatStyle.Alpha = 0
        UiComboBoxItem27.Text = "Equals"
        Me.UiComboBox9.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem25, UiComboBoxItem26, UiComboBoxItem27})
        Me.UiComboBox9.Location = New System.Drawing.Point(199, 330)
        Me.UiComboBox9.Name = "UiComboBox9"
        Me.UiComboBox9.SelectedIndex = 1
        Me.UiComboBox9.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox9.TabIndex = 26
        Me.UiComboBox9.Text = "Contains"
        Me.UiComboBox9.Visible = False
        '
        'UiComboBox10
        '
        Me.UiComboBox10.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem28.FormatStyle.Alpha = 0
        UiComboBoxItem28.Text = "Starts With"
        UiComboBoxItem29.FormatStyle.Alpha = 0
        UiComboBoxItem29.Text = "Contains"
        UiComboBoxItem30.FormatStyle.Alpha = 0
        UiComboBoxItem30.Text = "Equals"
        Me.UiComboBox10.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem28, UiComboBoxItem29, UiComboBoxItem30})
        Me.UiComboBox10.Location = New System.Drawing.Point(199, 356)
        Me.UiComboBox10.Name = "UiComboBox10"
        Me.UiComboBox10.SelectedIndex = 1
        Me.UiComboBox10.Size = New System.Drawing.Size(123, 20)
        Me.UiComboBox10.TabIndex = 29
        Me.UiComboBox10.Text = "Contains"
        Me.UiComboBox10.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(196, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 20)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Select the match criteria"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSearch
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(517, 384)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UiComboBox10)
        Me.Controls.Add(Me.UiComboBox9)
        Me.Controls.Add(Me.UiComboBox8)
        Me.Controls.Add(Me.UiComboBox7)
        Me.Controls.Add(Me.UiComboBox6)
        Me.Controls.Add(Me.UiComboBox5)
        Me.Controls.Add(Me.UiComboBox4)
        Me.Controls.Add(Me.UiComboBox3)
        Me.Controls.Add(Me.UiComboBox2)
        Me.Controls.Add(Me.UiComboBox1)
        Me.Controls.Add(Me.UiCheckBox10)
        Me.Controls.Add(Me.UiCheckBox9)
        Me.Controls.Add(Me.UiCheckBox8)
        Me.Controls.Add(Me.UiCheckBox7)
        Me.Controls.Add(Me.UiCheckBox6)
        Me.Controls.Add(Me.UiCheckBox5)
        Me.Controls.Add(Me.UiCheckBox4)
        Me.Controls.Add(Me.UiCheckBox3)
        Me.Controls.Add(Me.UiCheckBox2)
        Me.Controls.Add(Me.UiCheckBox1)
        Me.Controls.Add(Me.txtSearchString10)
        Me.Controls.Add(Me.txtSearchString9)
        Me.Controls.Add(Me.txtSearchString8)
        Me.Controls.Add(Me.txtSearchString7)
        Me.Controls.Add(Me.txtSearchString6)
        Me.Controls.Add(Me.txtSearchString5)
        Me.Controls.Add(Me.txtSearchString4)
        Me.Controls.Add(Me.txtSearchString3)
        Me.Controls.Add(Me.txtSearchString2)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.txtSearchString1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Search"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearchString1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmdSearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiRadioButtonAll As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiRadioButtonAny As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtSearchString2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString3 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString4 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString5 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString6 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString7 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString8 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString9 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSearchString10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiCheckBox1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox4 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox5 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox6 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox7 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox8 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox9 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiCheckBox10 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiComboBox1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox3 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox4 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox5 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox6 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox7 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox8 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox9 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiComboBox10 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
End Class
