Partial Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tabMan = New System.Windows.Forms.TabControl
        Me.Details = New System.Windows.Forms.TabPage
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.btnCancel1 = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtLaborer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label343 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtHorsePowerSteam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtEngines = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtBoilers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtHorsepowerWater = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtRevolutions = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtBreadth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtIdle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtTime14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtTime12 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtTime34 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtFulltime = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtSkilledLabor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtNovMay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtChildren = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtEmployed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtKind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtWheels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueProduct = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtMechanic = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtMayNov = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtFemale = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnExit1 = New Janus.Windows.EditControls.UIButton
        Me.txtCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtRiver = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboEstablishment = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtHeightFall = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueMaterial = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMale = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotalWages = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Agricultural = New System.Windows.Forms.TabPage
        Me.btnCancel7 = New Janus.Windows.EditControls.UIButton
        Me.btnExit6 = New Janus.Windows.EditControls.UIButton
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtTotalValueAgProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueAllAgNotSpecProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtSpecifyAndKindOtherProd5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherProd4 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherProd1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherProd3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherProd2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtSyrupEvap = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.txtStumpPullers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.txthorsepowers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.txtStoneGath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtstalkpullers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.txtHayPresses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcutter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.txtcanemills = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtsteamer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcidermills = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtseparators = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.txtcornhuskers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcloverhullers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtfanningmills = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcornshellers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtsickles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.txtScytheSnath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtreaper = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtmower = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtscythe = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtreapermower = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.txtHayTedders = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayLoaders = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.txtHayForks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtlawnmowers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txthorserakes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtGrainCradles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtfruitGath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.txthandrakes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtrollers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtshovels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtplows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txthoes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtharrows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtharvesters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtcultivators = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcottonchoppers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtclod = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txttransplanters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtseedsowers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtgrainsower = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtgraindrills = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtfertilizerDistr = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCottonPlanters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtCornPlanters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtValueAllAgMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtValueOtherAgMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtValueIron = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtValueLumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtcornshuckers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTreshers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPotDig = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Paper_Mills = New System.Windows.Forms.TabPage
        Me.btnCancel6 = New Janus.Windows.EditControls.UIButton
        Me.btnExit5 = New Janus.Windows.EditControls.UIButton
        Me.txtNameOtherEngine4 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNameOtherEngine6 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNameOtherEngine5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label159 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.txtNameOtherEngine1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNameOtherEngine3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNameOtherEngine2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtPulpValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.txtValuePaperMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtvaluechemicals = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.txtesparto = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCornStock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.txtotherwood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtpoplar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.txtstraw = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.txtmanillaStock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.txtrags = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotalValuePaperMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.txtTotalValuePaperProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.txtCottonWaste = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtoldPaper = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.txtbanknote = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtcolored = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.txtwall = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.txtAllOtherPaper = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txttissue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.txtwriting = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtprinting = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.txtGould = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.txtbinders = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtJordan = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label144 = New System.Windows.Forms.Label
        Me.txtKingsland = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.txtbeatmaxcap = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtbeatRolldiam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.txtBeatLengthrollbar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtwrapping = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.txtbeaters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtwashmaxcap = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.txtwashdiameter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.txtWashLengthrollbar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.txtwashers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.txtOtherSkilledLabor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtForemanFinishing = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtForemanLoft = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label161 = New System.Windows.Forms.Label
        Me.txtRagEngineer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label163 = New System.Windows.Forms.Label
        Me.txtMachineTender = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label164 = New System.Windows.Forms.Label
        Me.txtMachinist = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.txtSuperInt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label168 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label358 = New System.Windows.Forms.Label
        Me.txtFourWidth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFourMachine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label384 = New System.Windows.Forms.Label
        Me.Label395 = New System.Windows.Forms.Label
        Me.txtCylWidth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCylMachine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label398 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label369 = New System.Windows.Forms.Label
        Me.Boots_Shoes = New System.Windows.Forms.TabPage
        Me.btnCancel2 = New Janus.Windows.EditControls.UIButton
        Me.btnExit2 = New Janus.Windows.EditControls.UIButton
        Me.Label171 = New System.Windows.Forms.Label
        Me.txtTotalValueCurProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label169 = New System.Windows.Forms.Label
        Me.txtSkinsCurProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSidesLeatherCurProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label170 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.txtTotalValueCurryMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.txtTotalTanProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label187 = New System.Windows.Forms.Label
        Me.txtTotalValueTanMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtSidesLeatherTanProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.txtValueMachMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSkinsTanMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.txtSkinsTanProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.txtHides = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.txtSourceOak = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.txtBarkHemlock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtToatlValueMachMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.txtTotalValueProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label160 = New System.Windows.Forms.Label
        Me.txtBarkOak = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSourceHemlock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label167 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.Label174 = New System.Windows.Forms.Label
        Me.txtSkinsCurMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSidesLeatherCurMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label176 = New System.Windows.Forms.Label
        Me.txtGalOil = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label182 = New System.Windows.Forms.Label
        Me.Label183 = New System.Windows.Forms.Label
        Me.txtAllOtherProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtShoeVal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label184 = New System.Windows.Forms.Label
        Me.txtShoesPair = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label185 = New System.Windows.Forms.Label
        Me.txtBootsVal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label186 = New System.Windows.Forms.Label
        Me.txtBootsPair = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label188 = New System.Windows.Forms.Label
        Me.txtOtherLeather = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSidesUpperLether = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label189 = New System.Windows.Forms.Label
        Me.txtSidesSoleLether = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label190 = New System.Windows.Forms.Label
        Me.Label191 = New System.Windows.Forms.Label
        Me.txtScrewing = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label192 = New System.Windows.Forms.Label
        Me.txtPegging = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label193 = New System.Windows.Forms.Label
        Me.txtSewing = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label194 = New System.Windows.Forms.Label
        Me.Label195 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Lumber_Mills = New System.Windows.Forms.TabPage
        Me.btnCancel3 = New Janus.Windows.EditControls.UIButton
        Me.btnExit3 = New Janus.Windows.EditControls.UIButton
        Me.Label177 = New System.Windows.Forms.Label
        Me.txtTotalValueOtherBrickProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkship = New Janus.Windows.EditControls.UICheckBox
        Me.Label234 = New System.Windows.Forms.Label
        Me.chkDoOwnLogging = New Janus.Windows.EditControls.UICheckBox
        Me.Label233 = New System.Windows.Forms.Label
        Me.chkremanufacture = New Janus.Windows.EditControls.UICheckBox
        Me.Label232 = New System.Windows.Forms.Label
        Me.txtTotakValueOtherLumberProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label231 = New System.Windows.Forms.Label
        Me.txtTotakValueLumberProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label175 = New System.Windows.Forms.Label
        Me.txtTotalValueBrickProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueDrain = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label178 = New System.Windows.Forms.Label
        Me.txtValueTile = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label181 = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.txtTotalValueBrickMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label198 = New System.Windows.Forms.Label
        Me.Label200 = New System.Windows.Forms.Label
        Me.Label201 = New System.Windows.Forms.Label
        Me.Label202 = New System.Windows.Forms.Label
        Me.Label203 = New System.Windows.Forms.Label
        Me.txtCordsWood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label204 = New System.Windows.Forms.Label
        Me.txtValueMillSupp = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPropLogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label205 = New System.Windows.Forms.Label
        Me.txtValueOtherBrickMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label206 = New System.Windows.Forms.Label
        Me.Label208 = New System.Windows.Forms.Label
        Me.txtregion = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label209 = New System.Windows.Forms.Label
        Me.Label210 = New System.Windows.Forms.Label
        Me.txtTotalValueLumberMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label211 = New System.Windows.Forms.Label
        Me.txtbobbin = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label212 = New System.Windows.Forms.Label
        Me.txtHands = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotalValueReman = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label213 = New System.Windows.Forms.Label
        Me.Label214 = New System.Windows.Forms.Label
        Me.Label215 = New System.Windows.Forms.Label
        Me.txtFireBrick = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCommonBrick = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label216 = New System.Windows.Forms.Label
        Me.txtpressedBrick = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label217 = New System.Windows.Forms.Label
        Me.Label218 = New System.Windows.Forms.Label
        Me.txtheadings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtstaves = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label219 = New System.Windows.Forms.Label
        Me.txtshingles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label220 = New System.Windows.Forms.Label
        Me.txtLaths = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label221 = New System.Windows.Forms.Label
        Me.txtLumbers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label222 = New System.Windows.Forms.Label
        Me.txtValueLog = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtbandSaws = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label223 = New System.Windows.Forms.Label
        Me.txtmuley = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label224 = New System.Windows.Forms.Label
        Me.Label225 = New System.Windows.Forms.Label
        Me.txtcircular = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label226 = New System.Windows.Forms.Label
        Me.txtSawsInGang = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label227 = New System.Windows.Forms.Label
        Me.txtgangs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label228 = New System.Windows.Forms.Label
        Me.Label229 = New System.Windows.Forms.Label
        Me.Label230 = New System.Windows.Forms.Label
        Me.Flour_Mills = New System.Windows.Forms.TabPage
        Me.btnCancel5 = New Janus.Windows.EditControls.UIButton
        Me.btnExit7 = New Janus.Windows.EditControls.UIButton
        Me.Label289 = New System.Windows.Forms.Label
        Me.Label259 = New System.Windows.Forms.Label
        Me.txtValueSoldCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label257 = New System.Windows.Forms.Label
        Me.txtCheeseCost = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtButterCost = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMakeCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label179 = New System.Windows.Forms.Label
        Me.txtMakeButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label288 = New System.Windows.Forms.Label
        Me.txtPriceCheeseCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPriceButterCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label239 = New System.Windows.Forms.Label
        Me.txtMilkCheeseCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label287 = New System.Windows.Forms.Label
        Me.Label271 = New System.Windows.Forms.Label
        Me.txtMilkButterCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label286 = New System.Windows.Forms.Label
        Me.txtCheeseCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtButterCombo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label251 = New System.Windows.Forms.Label
        Me.txtCostButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label280 = New System.Windows.Forms.Label
        Me.txtPriceMakeButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPriceButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label281 = New System.Windows.Forms.Label
        Me.txtButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueSoldButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label283 = New System.Windows.Forms.Label
        Me.txtMilkButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label284 = New System.Windows.Forms.Label
        Me.Label285 = New System.Windows.Forms.Label
        Me.txtCostCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label279 = New System.Windows.Forms.Label
        Me.txtPriceMakeCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPriceCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label277 = New System.Windows.Forms.Label
        Me.Label276 = New System.Windows.Forms.Label
        Me.txtTotalMilkUsed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDateSeasonClosed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label275 = New System.Windows.Forms.Label
        Me.Label273 = New System.Windows.Forms.Label
        Me.txtOtherValueFlour = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherBush = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label274 = New System.Windows.Forms.Label
        Me.Label235 = New System.Windows.Forms.Label
        Me.txtTotalValueOtherFlourProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label236 = New System.Windows.Forms.Label
        Me.txtTotalValueFlourProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label237 = New System.Windows.Forms.Label
        Me.txtValueCondensed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label240 = New System.Windows.Forms.Label
        Me.Label241 = New System.Windows.Forms.Label
        Me.txtCondensed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label242 = New System.Windows.Forms.Label
        Me.Label243 = New System.Windows.Forms.Label
        Me.Label244 = New System.Windows.Forms.Label
        Me.Label245 = New System.Windows.Forms.Label
        Me.Label246 = New System.Windows.Forms.Label
        Me.txtCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label247 = New System.Windows.Forms.Label
        Me.txtValueMillSupplies = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHominy = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label248 = New System.Windows.Forms.Label
        Me.txtKindCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label249 = New System.Windows.Forms.Label
        Me.txtCostOfMilk = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label252 = New System.Windows.Forms.Label
        Me.txtTotalValueFlourMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label253 = New System.Windows.Forms.Label
        Me.txtFeed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label254 = New System.Windows.Forms.Label
        Me.txtCows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDateSeasonOpened = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label255 = New System.Windows.Forms.Label
        Me.Label256 = New System.Windows.Forms.Label
        Me.txtMilkCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label258 = New System.Windows.Forms.Label
        Me.Label260 = New System.Windows.Forms.Label
        Me.txtCornMeal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBarleyMeal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label261 = New System.Windows.Forms.Label
        Me.txtBuckWheatFlour = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label262 = New System.Windows.Forms.Label
        Me.txtRyeFlour = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label263 = New System.Windows.Forms.Label
        Me.txtWheatFlour = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label264 = New System.Windows.Forms.Label
        Me.txtWheatValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheatBush = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label265 = New System.Windows.Forms.Label
        Me.txtElevator = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label266 = New System.Windows.Forms.Label
        Me.Label267 = New System.Windows.Forms.Label
        Me.txtCustomWork = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label268 = New System.Windows.Forms.Label
        Me.txtMaxCapDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label269 = New System.Windows.Forms.Label
        Me.txtRunStone = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label270 = New System.Windows.Forms.Label
        Me.Label272 = New System.Windows.Forms.Label
        Me.Label278 = New System.Windows.Forms.Label
        Me.Label282 = New System.Windows.Forms.Label
        Me.Label238 = New System.Windows.Forms.Label
        Me.Label199 = New System.Windows.Forms.Label
        Me.Label207 = New System.Windows.Forms.Label
        Me.Label250 = New System.Windows.Forms.Label
        Me.Slaughtering = New System.Windows.Forms.TabPage
        Me.btnCancel4 = New Janus.Windows.EditControls.UIButton
        Me.btnExit4 = New Janus.Windows.EditControls.UIButton
        Me.txtLard = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label342 = New System.Windows.Forms.Label
        Me.txtBacon = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label314 = New System.Windows.Forms.Label
        Me.txtSaltPork = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label304 = New System.Windows.Forms.Label
        Me.Label298 = New System.Windows.Forms.Label
        Me.txtFreshPork = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label297 = New System.Windows.Forms.Label
        Me.Label296 = New System.Windows.Forms.Label
        Me.Label303 = New System.Windows.Forms.Label
        Me.Label300 = New System.Windows.Forms.Label
        Me.txtTotalValueSaltMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueOtherSaltMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label301 = New System.Windows.Forms.Label
        Me.txtCordWoodSalt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label306 = New System.Windows.Forms.Label
        Me.txtValueWood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label329 = New System.Windows.Forms.Label
        Me.Label292 = New System.Windows.Forms.Label
        Me.Label305 = New System.Windows.Forms.Label
        Me.txtTotalValueSolarMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label320 = New System.Windows.Forms.Label
        Me.txtCapPan = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPan = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label323 = New System.Windows.Forms.Label
        Me.Label307 = New System.Windows.Forms.Label
        Me.txtCapKettle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBoilersSalt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label308 = New System.Windows.Forms.Label
        Me.Label341 = New System.Windows.Forms.Label
        Me.txtValueHogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label310 = New System.Windows.Forms.Label
        Me.Label321 = New System.Windows.Forms.Label
        Me.txtWeightHogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHogsSl = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueSheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label309 = New System.Windows.Forms.Label
        Me.Label290 = New System.Windows.Forms.Label
        Me.Label291 = New System.Windows.Forms.Label
        Me.txtAggrArea = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label293 = New System.Windows.Forms.Label
        Me.txtVat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label294 = New System.Windows.Forms.Label
        Me.txtTonsCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label299 = New System.Windows.Forms.Label
        Me.txtValueCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label302 = New System.Windows.Forms.Label
        Me.Label311 = New System.Windows.Forms.Label
        Me.txtValueOtherSlaughtProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label312 = New System.Windows.Forms.Label
        Me.txtTotalValueSlaughtProd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label313 = New System.Windows.Forms.Label
        Me.txtValueSalt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label315 = New System.Windows.Forms.Label
        Me.txtBushelsSalt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label317 = New System.Windows.Forms.Label
        Me.Label318 = New System.Windows.Forms.Label
        Me.Label319 = New System.Windows.Forms.Label
        Me.txtFreshMutton = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label322 = New System.Windows.Forms.Label
        Me.txtKettle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label324 = New System.Windows.Forms.Label
        Me.txtCuredBeef = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label326 = New System.Windows.Forms.Label
        Me.txtCapBoiler = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBlocks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label327 = New System.Windows.Forms.Label
        Me.Label328 = New System.Windows.Forms.Label
        Me.Label330 = New System.Windows.Forms.Label
        Me.txtCannedBeef = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreshBeef = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label331 = New System.Windows.Forms.Label
        Me.txtTotalValueSlaughtMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label332 = New System.Windows.Forms.Label
        Me.txtValueOtherSlaughtMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label333 = New System.Windows.Forms.Label
        Me.txtValueSlaught = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label334 = New System.Windows.Forms.Label
        Me.txtWeightSheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label335 = New System.Windows.Forms.Label
        Me.txtSheepSl = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label336 = New System.Windows.Forms.Label
        Me.Label337 = New System.Windows.Forms.Label
        Me.txtValueBeeves = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label338 = New System.Windows.Forms.Label
        Me.txtWeightBeeves = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label339 = New System.Windows.Forms.Label
        Me.txtBeevesSl = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label340 = New System.Windows.Forms.Label
        Me.Label347 = New System.Windows.Forms.Label
        Me.Label325 = New System.Windows.Forms.Label
        Me.Label316 = New System.Windows.Forms.Label
        Me.Label295 = New System.Windows.Forms.Label
        Me.Coal_Mines = New System.Windows.Forms.TabPage
        Me.txtEmp = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label346 = New System.Windows.Forms.Label
        Me.btnCancel8 = New Janus.Windows.EditControls.UIButton
        Me.btnExit8 = New Janus.Windows.EditControls.UIButton
        Me.Label348 = New System.Windows.Forms.Label
        Me.txtYardsProductRemovedValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label349 = New System.Windows.Forms.Label
        Me.txtTotalValueQuarryMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTonCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCordsWoodQarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label357 = New System.Windows.Forms.Label
        Me.txtYardsProductRemoved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label359 = New System.Windows.Forms.Label
        Me.Label368 = New System.Windows.Forms.Label
        Me.Label370 = New System.Windows.Forms.Label
        Me.Label371 = New System.Windows.Forms.Label
        Me.txtSpecifyAndKindOtherMach1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherMach3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherMach2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label356 = New System.Windows.Forms.Label
        Me.txtSpecifyAndKindOtherMach4 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherMach6 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpecifyAndKindOtherMach5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label353 = New System.Windows.Forms.Label
        Me.txtsteamcrane = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtsteamdrill = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label354 = New System.Windows.Forms.Label
        Me.Label355 = New System.Windows.Forms.Label
        Me.Label345 = New System.Windows.Forms.Label
        Me.Label350 = New System.Windows.Forms.Label
        Me.txtdisabledQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label351 = New System.Windows.Forms.Label
        Me.txtpermQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtKilledQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label352 = New System.Windows.Forms.Label
        Me.chkSteamUsed = New Janus.Windows.EditControls.UICheckBox
        Me.Label382 = New System.Windows.Forms.Label
        Me.Label381 = New System.Windows.Forms.Label
        Me.txtModeTransQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPrincipalMarketQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label378 = New System.Windows.Forms.Label
        Me.chkRockDressed = New Janus.Windows.EditControls.UICheckBox
        Me.Label361 = New System.Windows.Forms.Label
        Me.Label362 = New System.Windows.Forms.Label
        Me.txtAcresExcavate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label363 = New System.Windows.Forms.Label
        Me.txtKindRockQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label375 = New System.Windows.Forms.Label
        Me.txtYearOpenQuarry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnthCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label415 = New System.Windows.Forms.Label
        Me.Label367 = New System.Windows.Forms.Label
        Me.txtAnthCoalvalue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label376 = New System.Windows.Forms.Label
        Me.txtTotalValueCoalMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherCoalMat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCordswoodCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueExplosive = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label413 = New System.Windows.Forms.Label
        Me.Label409 = New System.Windows.Forms.Label
        Me.txtBreaking = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label410 = New System.Windows.Forms.Label
        Me.txtDrainage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHoisting = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label411 = New System.Windows.Forms.Label
        Me.txtaboveMinus16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label407 = New System.Windows.Forms.Label
        Me.txtabove16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label408 = New System.Windows.Forms.Label
        Me.txtUnderMinus16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label406 = New System.Windows.Forms.Label
        Me.Label405 = New System.Windows.Forms.Label
        Me.Label404 = New System.Windows.Forms.Label
        Me.Label403 = New System.Windows.Forms.Label
        Me.txtTunnelLength = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label396 = New System.Windows.Forms.Label
        Me.chkFire = New Janus.Windows.EditControls.UICheckBox
        Me.Label344 = New System.Windows.Forms.Label
        Me.txtunder16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label360 = New System.Windows.Forms.Label
        Me.txtBitCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label364 = New System.Windows.Forms.Label
        Me.txtPrincipalMarketCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAmtOfLoss = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label365 = New System.Windows.Forms.Label
        Me.Label366 = New System.Windows.Forms.Label
        Me.txtBitCoalvalue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label372 = New System.Windows.Forms.Label
        Me.Label373 = New System.Windows.Forms.Label
        Me.Label374 = New System.Windows.Forms.Label
        Me.txtShaftDepth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label377 = New System.Windows.Forms.Label
        Me.Label379 = New System.Windows.Forms.Label
        Me.txtMineDepth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label383 = New System.Windows.Forms.Label
        Me.Label385 = New System.Windows.Forms.Label
        Me.txtYearCap = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDisabledCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label386 = New System.Windows.Forms.Label
        Me.txtPermCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label387 = New System.Windows.Forms.Label
        Me.txtKilledCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label388 = New System.Windows.Forms.Label
        Me.txtModeTransportCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label389 = New System.Windows.Forms.Label
        Me.txtCause = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label391 = New System.Windows.Forms.Label
        Me.Label392 = New System.Windows.Forms.Label
        Me.txtAcresWorked = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label393 = New System.Windows.Forms.Label
        Me.txtKindCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label394 = New System.Windows.Forms.Label
        Me.txtYearMineOpen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label397 = New System.Windows.Forms.Label
        Me.Label412 = New System.Windows.Forms.Label
        Me.Label380 = New System.Windows.Forms.Label
        Me.Label390 = New System.Windows.Forms.Label
        Me.Label414 = New System.Windows.Forms.Label
        Me.tabMan.SuspendLayout()
        Me.Details.SuspendLayout()
        Me.cmsCombos.SuspendLayout()
        Me.Agricultural.SuspendLayout()
        Me.Paper_Mills.SuspendLayout()
        Me.Boots_Shoes.SuspendLayout()
        Me.Lumber_Mills.SuspendLayout()
        Me.Flour_Mills.SuspendLayout()
        Me.Slaughtering.SuspendLayout()
        Me.Coal_Mines.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMan
        '
        Me.tabMan.Controls.Add(Me.Details)
        Me.tabMan.Controls.Add(Me.Agricultural)
        Me.tabMan.Controls.Add(Me.Paper_Mills)
        Me.tabMan.Controls.Add(Me.Boots_Shoes)
        Me.tabMan.Controls.Add(Me.Lumber_Mills)
        Me.tabMan.Controls.Add(Me.Flour_Mills)
        Me.tabMan.Controls.Add(Me.Slaughtering)
        Me.tabMan.Controls.Add(Me.Coal_Mines)
        Me.tabMan.Location = New System.Drawing.Point(0, 0)
        Me.tabMan.Name = "tabMan"
        Me.tabMan.SelectedIndex = 0
        Me.tabMan.Size = New System.Drawing.Size(696, 544)
        Me.tabMan.TabIndex = 0
        '
        'Details
        '
        Me.Details.Controls.Add(Me.txtCompany)
        Me.Details.Controls.Add(Me.lblDate)
        Me.Details.Controls.Add(Me.btnCancel1)
        Me.Details.Controls.Add(Me.txtLaborer)
        Me.Details.Controls.Add(Me.Label343)
        Me.Details.Controls.Add(Me.Label38)
        Me.Details.Controls.Add(Me.txtHorsePowerSteam)
        Me.Details.Controls.Add(Me.Label39)
        Me.Details.Controls.Add(Me.txtEngines)
        Me.Details.Controls.Add(Me.Label40)
        Me.Details.Controls.Add(Me.txtBoilers)
        Me.Details.Controls.Add(Me.Label37)
        Me.Details.Controls.Add(Me.txtHorsepowerWater)
        Me.Details.Controls.Add(Me.Label35)
        Me.Details.Controls.Add(Me.txtRevolutions)
        Me.Details.Controls.Add(Me.Label36)
        Me.Details.Controls.Add(Me.txtBreadth)
        Me.Details.Controls.Add(Me.Label26)
        Me.Details.Controls.Add(Me.txtIdle)
        Me.Details.Controls.Add(Me.Label34)
        Me.Details.Controls.Add(Me.txtTime14)
        Me.Details.Controls.Add(Me.Label33)
        Me.Details.Controls.Add(Me.txtTime12)
        Me.Details.Controls.Add(Me.Label32)
        Me.Details.Controls.Add(Me.txtTime34)
        Me.Details.Controls.Add(Me.Label31)
        Me.Details.Controls.Add(Me.txtFulltime)
        Me.Details.Controls.Add(Me.Label30)
        Me.Details.Controls.Add(Me.Label29)
        Me.Details.Controls.Add(Me.txtSkilledLabor)
        Me.Details.Controls.Add(Me.Label28)
        Me.Details.Controls.Add(Me.txtNovMay)
        Me.Details.Controls.Add(Me.Label27)
        Me.Details.Controls.Add(Me.txtChildren)
        Me.Details.Controls.Add(Me.Label23)
        Me.Details.Controls.Add(Me.txtEmployed)
        Me.Details.Controls.Add(Me.Label14)
        Me.Details.Controls.Add(Me.txtKind)
        Me.Details.Controls.Add(Me.Label25)
        Me.Details.Controls.Add(Me.txtWheels)
        Me.Details.Controls.Add(Me.txtValueProduct)
        Me.Details.Controls.Add(Me.Label22)
        Me.Details.Controls.Add(Me.txtMechanic)
        Me.Details.Controls.Add(Me.Label20)
        Me.Details.Controls.Add(Me.Label21)
        Me.Details.Controls.Add(Me.txtMayNov)
        Me.Details.Controls.Add(Me.Label18)
        Me.Details.Controls.Add(Me.txtFemale)
        Me.Details.Controls.Add(Me.Label17)
        Me.Details.Controls.Add(Me.Label16)
        Me.Details.Controls.Add(Me.Label15)
        Me.Details.Controls.Add(Me.Label13)
        Me.Details.Controls.Add(Me.txtRemarks)
        Me.Details.Controls.Add(Me.Label19)
        Me.Details.Controls.Add(Me.btnExit1)
        Me.Details.Controls.Add(Me.txtCapital)
        Me.Details.Controls.Add(Me.Label12)
        Me.Details.Controls.Add(Me.txtRiver)
        Me.Details.Controls.Add(Me.Label11)
        Me.Details.Controls.Add(Me.cboEstablishment)
        Me.Details.Controls.Add(Me.Label10)
        Me.Details.Controls.Add(Me.txtHeightFall)
        Me.Details.Controls.Add(Me.txtValueMaterial)
        Me.Details.Controls.Add(Me.Label8)
        Me.Details.Controls.Add(Me.Label9)
        Me.Details.Controls.Add(Me.cboGiven)
        Me.Details.Controls.Add(Me.cboSurname)
        Me.Details.Controls.Add(Me.Label7)
        Me.Details.Controls.Add(Me.Label6)
        Me.Details.Controls.Add(Me.txtLine)
        Me.Details.Controls.Add(Me.Label5)
        Me.Details.Controls.Add(Me.txtMale)
        Me.Details.Controls.Add(Me.txtTotalWages)
        Me.Details.Controls.Add(Me.Label3)
        Me.Details.Controls.Add(Me.Label4)
        Me.Details.Controls.Add(Me.cboMonth)
        Me.Details.Controls.Add(Me.txtPage)
        Me.Details.Controls.Add(Me.txtDay)
        Me.Details.Controls.Add(Me.Label2)
        Me.Details.Controls.Add(Me.Label1)
        Me.Details.Controls.Add(Me.Label24)
        Me.Details.Location = New System.Drawing.Point(4, 22)
        Me.Details.Name = "Details"
        Me.Details.Size = New System.Drawing.Size(688, 518)
        Me.Details.TabIndex = 0
        Me.Details.Text = "Details"
        '
        'txtCompany
        '
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
    End Sub

End Class
