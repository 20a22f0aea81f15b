Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem6 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem7 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem8 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem9 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem10 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem11 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem12 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem13 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem14 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem15 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem16 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem17 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem18 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem19 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem20 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem21 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem22 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem23 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem24 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem25 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem26 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem27 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem28 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem29 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem30 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem31 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem32 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem33 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup6 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem34 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem35 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem36 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem37 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem38 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem39 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem40 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem41 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem42 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem43 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem44 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem45 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem46 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem47 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem48 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup7 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem49 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup8 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem50 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem51 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup9 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem52 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem53 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem54 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem55 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup10 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem56 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem57 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem58 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem59 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem60 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem61 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem62 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem63 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup11 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem64 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem65 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem66 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem67 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem68 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem69 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem70 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem71 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem72 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem73 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem74 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem75 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem76 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem77 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem78 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem79 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem80 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem81 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem82 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem83 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem84 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem85 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem86 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem87 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem88 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem89 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem90 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem91 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem92 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem93 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem94 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem95 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem96 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem97 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem98 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem99 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem100 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem101 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup12 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem102 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem103 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem104 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem105 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem106 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem107 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem108 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem109 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem110 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup13 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem111 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem112 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem113 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem114 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem115 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem116 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem117 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem118 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem119 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem120 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem121 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup14 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem122 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem123 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup15 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem124 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem125 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem126 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem127 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem128 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem129 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem130 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem131 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup16 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem132 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup17 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem133 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem134 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem135 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem136 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem137 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem138 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem139 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem140 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem141 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem142 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem143 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem144 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem145 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem146 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem147 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem148 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem149 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem150 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem151 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem152 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem153 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem154 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem155 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem156 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem157 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem158 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem159 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup18 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem160 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup19 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarGroup20 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem161 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem162 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem163 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem164 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem165 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem166 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem167 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem168 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuFile_New = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Open = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Close = New System.Windows.Forms.MenuItem()
        Me.mnu_Separator = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Transfer = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_LegacyDB = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_CloozDB = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Txfr_RMDB = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_TMG = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_AQ = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_FH = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_FTM = New System.Windows.Forms.MenuItem()
        Me.mnuFileTxfr_GEDCOM = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Archive = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Restore = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Compact = New System.Windows.Forms.MenuItem()
        Me.MenuItem75 = New System.Windows.Forms.MenuItem()
        Me.menuitemResetGrid = New System.Windows.Forms.MenuItem()
        Me.mnuMediaTool = New System.Windows.Forms.MenuItem()
        Me.MnuMRUFiles = New System.Windows.Forms.MenuItem()
        Me.mnuRegenAltSurnames = New System.Windows.Forms.MenuItem()
        Me.mnu_Separator2 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU1 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU2 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU3 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU4 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU5 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU6 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU7 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU8 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU9 = New System.Windows.Forms.MenuItem()
        Me.mnuMRU10 = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Cities = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Counties = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Countries = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Districts = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Establishments = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Events = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Farms = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_GivenNames = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Locations = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Names = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Nationalities = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Occupations = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Parishes = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Places = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Relationships = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Religions = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Repositories = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Roles = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_States = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Streets = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Subjects = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Surnames = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Townships = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Types = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Lists_Villages = New System.Windows.Forms.MenuItem()
        Me.MenuItem89 = New System.Windows.Forms.MenuItem()
        Me.MenuItemFind = New System.Windows.Forms.MenuItem()
        Me.MenuItemFilter = New System.Windows.Forms.MenuItem()
        Me.MenuItemClear = New System.Windows.Forms.MenuItem()
        Me.MenuItem78 = New System.Windows.Forms.MenuItem()
        Me.mnuEditOptions = New System.Windows.Forms.MenuItem()
        Me.mnuClooz = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_People = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Businesses = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Buildings = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_AllCensuses = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Canadian = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_French = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_German = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Irish = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Norwegian = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_UK = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_US = New System.Windows.Forms.MenuItem()
        Me.MenuItem70 = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_CensusSubst = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Documents = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Images = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Sources = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Repositories = New System.Windows.Forms.MenuItem()
        Me.mnuClooz_Research = New System.Windows.Forms.MenuItem()
        Me.mnuSearch = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_People = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Business = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Building = New System.Windows.Forms.MenuItem()
        Me.MenuItem76 = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_AllCensus = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Canadian = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_French = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_German = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Irish = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Norwegian = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_UK = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_US = New System.Windows.Forms.MenuItem()
        Me.MenuItem77 = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_CensusSubst = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Documents = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Images = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Source = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_Research = New System.Windows.Forms.MenuItem()
        Me.MenuItem71 = New System.Windows.Forms.MenuItem()
        Me.mnuSearch_EntireDB = New System.Windows.Forms.MenuItem()
        Me.MenuItem82 = New System.Windows.Forms.MenuItem()
        Me.ShowGridMenuItem = New System.Windows.Forms.MenuItem()
        Me.ShowCompositeMenuItem = New System.Windows.Forms.MenuItem()
        Me.mnuReport = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_Help = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_KB = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_Support = New System.Windows.Forms.MenuItem()
        Me.MenuItem73 = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_Serial = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_Reg = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_License = New System.Windows.Forms.MenuItem()
        Me.menuitemCheckUpdates = New System.Windows.Forms.MenuItem()
        Me.MenuItem74 = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_Website = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_About = New System.Windows.Forms.MenuItem()
        Me.mnuReportsOLD = New System.Windows.Forms.MenuItem()
        Me.MenuItem104 = New System.Windows.Forms.MenuItem()
        Me.MenuItem105 = New System.Windows.Forms.MenuItem()
        Me.MenuItem106 = New System.Windows.Forms.MenuItem()
        Me.MenuItem107 = New System.Windows.Forms.MenuItem()
        Me.MenuItem101 = New System.Windows.Forms.MenuItem()
        Me.MenuItem102 = New System.Windows.Forms.MenuItem()
        Me.MenuItem109 = New System.Windows.Forms.MenuItem()
        Me.MenuItem108 = New System.Windows.Forms.MenuItem()
        Me.MenuItem103 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.MenuItem47 = New System.Windows.Forms.MenuItem()
        Me.MenuItem48 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.MenuItem50 = New System.Windows.Forms.MenuItem()
        Me.MenuItem51 = New System.Windows.Forms.MenuItem()
        Me.MenuItem52 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem53 = New System.Windows.Forms.MenuItem()
        Me.MenuItem54 = New System.Windows.Forms.MenuItem()
        Me.MenuItem55 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem61 = New System.Windows.Forms.MenuItem()
        Me.MenuItem95 = New System.Windows.Forms.MenuItem()
        Me.MenuItem96 = New System.Windows.Forms.MenuItem()
        Me.MenuItem97 = New System.Windows.Forms.MenuItem()
        Me.MenuItem98 = New System.Windows.Forms.MenuItem()
        Me.MenuItem99 = New System.Windows.Forms.MenuItem()
        Me.MenuItem100 = New System.Windows.Forms.MenuItem()
        Me.MenuItem62 = New System.Windows.Forms.MenuItem()
        Me.MenuItem65 = New System.Windows.Forms.MenuItem()
        Me.MenuItem66 = New System.Windows.Forms.MenuItem()
        Me.MenuItem63 = New System.Windows.Forms.MenuItem()
        Me.MenuItem67 = New System.Windows.Forms.MenuItem()
        Me.MenuItem68 = New System.Windows.Forms.MenuItem()
        Me.MenuItem64 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem56 = New System.Windows.Forms.MenuItem()
        Me.MenuItem59 = New System.Windows.Forms.MenuItem()
        Me.MenuItem60 = New System.Windows.Forms.MenuItem()
        Me.MenuItem57 = New System.Windows.Forms.MenuItem()
        Me.MenuItem58 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem69 = New System.Windows.Forms.MenuItem()
        Me.MenuItem110 = New System.Windows.Forms.MenuItem()
        Me.MenuItem88 = New System.Windows.Forms.MenuItem()
        Me.MenuItem72 = New System.Windows.Forms.MenuItem()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.expBar = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.grdMain = New Janus.Windows.GridEX.GridEX()
        Me.grdMainContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.altEditToolstripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.addtlSeparatorToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.MergeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowToolStripToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowGroupingAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAlternateIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectSyncFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtSrcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetFileSyncMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.xferSyncMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.C1DynamicHelp1 = New C1.Win.C1DynamicHelp.C1DynamicHelp()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.panelUpdate = New System.Windows.Forms.Panel()
        Me.btnExpWarning = New System.Windows.Forms.Button()
        Me.UpdateDisplay1 = New Kjs.AppLife.Update.Controller.UpdateDisplay()
        Me.CloozUpdateController = New Kjs.AppLife.Update.Controller.UpdateController(Me.components)
        Me.ToolStripUpdate = New System.Windows.Forms.ToolStrip()
        Me.GridToolStrip = New gridToolStripView()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.userToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.primaryfileToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.filterToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.menuitemResetGridSettings = New System.Windows.Forms.MenuItem()
        Me.vtBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.vtMain = New CloozVirtualTree()
        Me.colMain1 = New Infralution.Controls.VirtualTree.Column()
        Me.colMain2 = New Infralution.Controls.VirtualTree.Column()
        Me.colMain3 = New Infralution.Controls.VirtualTree.Column()
        Me.colMain4 = New Infralution.Controls.VirtualTree.Column()
        Me.colAlternatePersonID = New Infralution.Controls.VirtualTree.Column()
        Me.colSyncID = New Infralution.Controls.VirtualTree.Column()
        Me.colSyncID2 = New Infralution.Controls.VirtualTree.Column()
        Me.colSyncID3 = New Infralution.Controls.VirtualTree.Column()
        Me.colSyncID4 = New Infralution.Controls.VirtualTree.Column()
        Me.ExpWarningTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.expBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grdMainContextMenu.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.panelUpdate.SuspendLayout()
        CType(Me.UpdateDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.vtBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vtMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList2
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ImageList2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        Me.ImageList2.Images.SetKeyName(9, "")
        Me.ImageList2.Images.SetKeyName(10, "")
        Me.ImageList2.Images.SetKeyName(11, "")
        Me.ImageList2.Images.SetKeyName(12, "")
        Me.ImageList2.Images.SetKeyName(13, "")
        Me.ImageList2.Images.SetKeyName(14, "")
        Me.ImageList2.Images.SetKeyName(15, "")
        Me.ImageList2.Images.SetKeyName(16, "")
        Me.ImageList2.Images.SetKeyName(17, "")
        '
        'mnuMain
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMain, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuClooz, Me.mnuSearch, Me.MenuItem82, Me.mnuReport, Me.mnuHelp, Me.mnuReportsOLD, Me.MenuItem72})
        '
        'mnuFile
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_New, Me.mnuFile_Open, Me.mnuFile_Close, Me.mnu_Separator, Me.mnuFile_Transfer, Me.mnuFile_Archive, Me.mnuFile_Restore, Me.mnuFile_Compact, Me.MenuItem75, Me.mnu_Separator2, Me.mnuMRU1, Me.mnuMRU2, Me.mnuMRU3, Me.mnuMRU4, Me.mnuMRU5, Me.mnuMRU6, Me.mnuMRU7, Me.mnuMRU8, Me.mnuMRU9, Me.mnuMRU10, Me.mnuFile_Exit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_New
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_New, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_New.Index = 0
        Me.mnuFile_New.Text = "&New Database"
        '
        'mnuFile_Open
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Open, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Open.Index = 1
        Me.mnuFile_Open.Text = "&Open Database"
        '
        'mnuFile_Close
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Close, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Close.Index = 2
        Me.mnuFile_Close.Text = "&Close Database"
        '
        'mnu_Separator
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnu_Separator, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnu_Separator.Index = 3
        Me.mnu_Separator.Text = "-"
        '
        'mnuFile_Transfer
        '
        Me.mnuFile_Transfer.Enabled = False
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Transfer, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Transfer.Index = 4
        Me.mnuFile_Transfer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileTxfr_LegacyDB, Me.mnuFileTxfr_CloozDB, Me.mnuFile_Txfr_RMDB, Me.mnuFileTxfr_TMG, Me.mnuFileTxfr_AQ, Me.mnuFileTxfr_FH, Me.mnuFileTxfr_FTM, Me.mnuFileTxfr_GEDCOM})
        Me.mnuFile_Transfer.Text = "Import / Merge Databases"
        '
        'mnuFileTxfr_LegacyDB
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_LegacyDB, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_LegacyDB.Index = 0
        Me.mnuFileTxfr_LegacyDB.Text = "Legacy Database"
        '
        'mnuFileTxfr_CloozDB
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_CloozDB, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_CloozDB.Index = 1
        Me.mnuFileTxfr_CloozDB.Text = "Clooz Database"
        '
        'mnuFile_Txfr_RMDB
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Txfr_RMDB, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Txfr_RMDB.Index = 2
        Me.mnuFile_Txfr_RMDB.Text = "RootsMagic Database"
        '
        'mnuFileTxfr_TMG
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_TMG, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_TMG.Index = 3
        Me.mnuFileTxfr_TMG.Text = "The Master Genealogist Database"
        '
        'mnuFileTxfr_AQ
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_AQ, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_AQ.Index = 4
        Me.mnuFileTxfr_AQ.Text = "Ancestral Quest Database"
        Me.mnuFileTxfr_AQ.Visible = False
        '
        'mnuFileTxfr_FH
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_FH, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_FH.Index = 5
        Me.mnuFileTxfr_FH.Text = "Family Historian Database"
        '
        'mnuFileTxfr_FTM
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_FTM, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_FTM.Index = 6
        Me.mnuFileTxfr_FTM.Text = "FamilyTreeMaker (GEDCOM File)"
        '
        'mnuFileTxfr_GEDCOM
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFileTxfr_GEDCOM, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFileTxfr_GEDCOM.Index = 7
        Me.mnuFileTxfr_GEDCOM.Text = "GEDCOM File"
        '
        'mnuFile_Archive
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Archive, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Archive.Index = 5
        Me.mnuFile_Archive.Text = "&Archive Database"
        '
        'mnuFile_Restore
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Restore, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Restore.Index = 6
        Me.mnuFile_Restore.Text = "&Restore Database"
        '
        'mnuFile_Compact
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Compact, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Compact.Index = 7
        Me.mnuFile_Compact.Text = "&Compact Database"
        '
        'MenuItem75
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem75, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem75.Index = 8
        Me.MenuItem75.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuitemResetGrid, Me.mnuMediaTool, Me.MnuMRUFiles, Me.mnuRegenAltSurnames})
        Me.MenuItem75.Text = "Maintenance"
        '
        'menuitemResetGrid
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.menuitemResetGrid, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.menuitemResetGrid.Index = 0
        Me.menuitemResetGrid.Text = "Reset Grid Layout Settings"
        '
        'mnuMediaTool
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMediaTool, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMediaTool.Index = 1
        Me.mnuMediaTool.Text = "Media Location Tool"
        '
        'MnuMRUFiles
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MnuMRUFiles, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MnuMRUFiles.Index = 2
        Me.MnuMRUFiles.Text = "Most Recent Used Files Tool"
        '
        'mnuRegenAltSurnames
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuRegenAltSurnames, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuRegenAltSurnames.Index = 3
        Me.mnuRegenAltSurnames.Text = "Regenerate 'Other Surnames'"
        '
        'mnu_Separator2
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnu_Separator2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnu_Separator2.Index = 9
        Me.mnu_Separator2.Text = "-"
        '
        'mnuMRU1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU1.Index = 10
        Me.mnuMRU1.Text = ""
        Me.mnuMRU1.Visible = False
        '
        'mnuMRU2
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU2.Index = 11
        Me.mnuMRU2.Text = ""
        Me.mnuMRU2.Visible = False
        '
        'mnuMRU3
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU3, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU3.Index = 12
        Me.mnuMRU3.Text = ""
        Me.mnuMRU3.Visible = False
        '
        'mnuMRU4
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU4, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU4.Index = 13
        Me.mnuMRU4.Text = ""
        Me.mnuMRU4.Visible = False
        '
        'mnuMRU5
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU5, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU5.Index = 14
        Me.mnuMRU5.Text = ""
        Me.mnuMRU5.Visible = False
        '
        'mnuMRU6
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU6, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU6.Index = 15
        Me.mnuMRU6.Text = ""
        Me.mnuMRU6.Visible = False
        '
        'mnuMRU7
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU7, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU7.Index = 16
        Me.mnuMRU7.Text = ""
        Me.mnuMRU7.Visible = False
        '
        'mnuMRU8
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU8, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU8.Index = 17
        Me.mnuMRU8.Text = ""
        Me.mnuMRU8.Visible = False
        '
        'mnuMRU9
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU9, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU9.Index = 18
        Me.mnuMRU9.Text = ""
        Me.mnuMRU9.Visible = False
        '
        'mnuMRU10
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuMRU10, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuMRU10.Index = 19
        Me.mnuMRU10.Text = ""
        Me.mnuMRU10.Visible = False
        '
        'mnuFile_Exit
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuFile_Exit, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuFile_Exit.Index = 20
        Me.mnuFile_Exit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_Lists, Me.MenuItem89, Me.MenuItemFind, Me.MenuItemFilter, Me.MenuItemClear, Me.MenuItem78, Me.mnuEditOptions})
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEdit_Lists
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists.Index = 0
        Me.mnuEdit_Lists.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_Lists_Cities, Me.mnuEdit_Lists_Counties, Me.mnuEdit_Lists_Countries, Me.mnuEdit_Lists_Districts, Me.mnuEdit_Lists_Establishments, Me.mnuEdit_Lists_Events, Me.mnuEdit_Lists_Farms, Me.mnuEdit_Lists_GivenNames, Me.mnuEdit_Lists_Locations, Me.mnuEdit_Lists_Names, Me.mnuEdit_Lists_Nationalities, Me.mnuEdit_Lists_Occupations, Me.mnuEdit_Lists_Parishes, Me.mnuEdit_Lists_Places, Me.mnuEdit_Lists_Relationships, Me.mnuEdit_Lists_Religions, Me.mnuEdit_Lists_Repositories, Me.mnuEdit_Lists_Roles, Me.mnuEdit_Lists_States, Me.mnuEdit_Lists_Streets, Me.mnuEdit_Lists_Subjects, Me.mnuEdit_Lists_Surnames, Me.mnuEdit_Lists_Townships, Me.mnuEdit_Lists_Types, Me.mnuEdit_Lists_Villages})
        Me.mnuEdit_Lists.Text = "Lists"
        '
        'mnuEdit_Lists_Cities
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Cities, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Cities.Index = 0
        Me.mnuEdit_Lists_Cities.Text = "Cities"
        '
        'mnuEdit_Lists_Counties
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Counties, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Counties.Index = 1
        Me.mnuEdit_Lists_Counties.Text = "Counties"
        '
        'mnuEdit_Lists_Countries
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Countries, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Countries.Index = 2
        Me.mnuEdit_Lists_Countries.Text = "Countries"
        '
        'mnuEdit_Lists_Districts
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Districts, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Districts.Index = 3
        Me.mnuEdit_Lists_Districts.Text = "Districts"
        '
        'mnuEdit_Lists_Establishments
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Establishments, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Establishments.Index = 4
        Me.mnuEdit_Lists_Establishments.Text = "Establishments"
        '
        'mnuEdit_Lists_Events
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Events, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Events.Index = 5
        Me.mnuEdit_Lists_Events.Text = "Events"
        '
        'mnuEdit_Lists_Farms
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Farms, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Farms.Index = 6
        Me.mnuEdit_Lists_Farms.Text = "Farms"
        '
        'mnuEdit_Lists_GivenNames
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_GivenNames, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_GivenNames.Index = 7
        Me.mnuEdit_Lists_GivenNames.Text = "Given Names"
        '
        'mnuEdit_Lists_Locations
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Locations, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Locations.Index = 8
        Me.mnuEdit_Lists_Locations.Text = "Locations"
        '
        'mnuEdit_Lists_Names
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Names, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Names.Index = 9
        Me.mnuEdit_Lists_Names.Text = "Names"
        '
        'mnuEdit_Lists_Nationalities
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Nationalities, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Nationalities.Index = 10
        Me.mnuEdit_Lists_Nationalities.Text = "Nationalities"
        '
        'mnuEdit_Lists_Occupations
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Occupations, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Occupations.Index = 11
        Me.mnuEdit_Lists_Occupations.Text = "Occupations"
        '
        'mnuEdit_Lists_Parishes
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Parishes, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Parishes.Index = 12
        Me.mnuEdit_Lists_Parishes.Text = "Parishes"
        '
        'mnuEdit_Lists_Places
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Places, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Places.Index = 13
        Me.mnuEdit_Lists_Places.Text = "Places"
        '
        'mnuEdit_Lists_Relationships
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Relationships, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Relationships.Index = 14
        Me.mnuEdit_Lists_Relationships.Text = "Relationships"
        '
        'mnuEdit_Lists_Religions
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Religions, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Religions.Index = 15
        Me.mnuEdit_Lists_Religions.Text = "Religions"
        '
        'mnuEdit_Lists_Repositories
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Repositories, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Repositories.Index = 16
        Me.mnuEdit_Lists_Repositories.Text = "Repositories"
        Me.mnuEdit_Lists_Repositories.Visible = False
        '
        'mnuEdit_Lists_Roles
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Roles, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Roles.Index = 17
        Me.mnuEdit_Lists_Roles.Text = "Roles"
        '
        'mnuEdit_Lists_States
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_States, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_States.Index = 18
        Me.mnuEdit_Lists_States.Text = "States"
        '
        'mnuEdit_Lists_Streets
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Streets, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Streets.Index = 19
        Me.mnuEdit_Lists_Streets.Text = "Streets"
        '
        'mnuEdit_Lists_Subjects
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Subjects, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Subjects.Index = 20
        Me.mnuEdit_Lists_Subjects.Text = "Subjects"
        '
        'mnuEdit_Lists_Surnames
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Surnames, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Surnames.Index = 21
        Me.mnuEdit_Lists_Surnames.Text = "Surnames"
        '
        'mnuEdit_Lists_Townships
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Townships, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Townships.Index = 22
        Me.mnuEdit_Lists_Townships.Text = "Townships"
        '
        'mnuEdit_Lists_Types
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Types, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Types.Index = 23
        Me.mnuEdit_Lists_Types.Text = "Types"
        '
        'mnuEdit_Lists_Villages
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEdit_Lists_Villages, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEdit_Lists_Villages.Index = 24
        Me.mnuEdit_Lists_Villages.Text = "Villages"
        '
        'MenuItem89
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem89, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem89.Index = 1
        Me.MenuItem89.Text = "-"
        '
        'MenuItemFind
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItemFind, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItemFind.Index = 2
        Me.MenuItemFind.Text = "Find..."
        '
        'MenuItemFilter
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItemFilter, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItemFilter.Index = 3
        Me.MenuItemFilter.Text = "Filter..."
        '
        'MenuItemClear
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItemClear, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItemClear.Index = 4
        Me.MenuItemClear.Text = "Clear Filter"
        '
        'MenuItem78
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem78, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem78.Index = 5
        Me.MenuItem78.Text = "-"
        '
        'mnuEditOptions
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuEditOptions, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuEditOptions.Index = 6
        Me.mnuEditOptions.Text = "&Options"
        '
        'mnuClooz
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz.Index = 2
        Me.mnuClooz.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClooz_People, Me.mnuClooz_Businesses, Me.mnuClooz_Buildings, Me.MenuItem1, Me.mnuClooz_AllCensuses, Me.mnuClooz_Canadian, Me.mnuClooz_French, Me.mnuClooz_German, Me.mnuClooz_Irish, Me.mnuClooz_Norwegian, Me.mnuClooz_UK, Me.mnuClooz_US, Me.MenuItem70, Me.mnuClooz_CensusSubst, Me.mnuClooz_Documents, Me.mnuClooz_Images, Me.mnuClooz_Sources, Me.mnuClooz_Repositories, Me.mnuClooz_Research})
        Me.mnuClooz.Text = "&Clooz"
        '
        'mnuClooz_People
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_People, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_People.Index = 0
        Me.mnuClooz_People.Text = "&People"
        '
        'mnuClooz_Businesses
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Businesses, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Businesses.Index = 1
        Me.mnuClooz_Businesses.Text = "&Businesses"
        '
        'mnuClooz_Buildings
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Buildings, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Buildings.Index = 2
        Me.mnuClooz_Buildings.Text = "Buil&dings"
        '
        'MenuItem1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'mnuClooz_AllCensuses
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_AllCensuses, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_AllCensuses.Index = 4
        Me.mnuClooz_AllCensuses.Text = "&All Censuses"
        '
        'mnuClooz_Canadian
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Canadian, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Canadian.Index = 5
        Me.mnuClooz_Canadian.Text = "&Canadian Censuses"
        '
        'mnuClooz_French
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_French, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_French.Index = 6
        Me.mnuClooz_French.Text = "&French Censuses"
        '
        'mnuClooz_German
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_German, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_German.Index = 7
        Me.mnuClooz_German.Text = "&German Censuses"
        '
        'mnuClooz_Irish
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Irish, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Irish.Index = 8
        Me.mnuClooz_Irish.Text = "I&rish Censuses"
        '
        'mnuClooz_Norwegian
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Norwegian, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Norwegian.Index = 9
        Me.mnuClooz_Norwegian.Text = "Nor&wegian Censuses"
        '
        'mnuClooz_UK
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_UK, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_UK.Index = 10
        Me.mnuClooz_UK.Text = "U.&K. Censuses"
        '
        'mnuClooz_US
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_US, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_US.Index = 11
        Me.mnuClooz_US.Text = "&U.S. Censuses"
        '
        'MenuItem70
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem70, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem70.Index = 12
        Me.MenuItem70.Text = "-"
        '
        'mnuClooz_CensusSubst
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_CensusSubst, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_CensusSubst.Index = 13
        Me.mnuClooz_CensusSubst.Text = "Ce&nsus Substitutes"
        '
        'mnuClooz_Documents
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Documents, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Documents.Index = 14
        Me.mnuClooz_Documents.Text = "D&ocuments"
        '
        'mnuClooz_Images
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Images, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Images.Index = 15
        Me.mnuClooz_Images.Text = "&Images"
        '
        'mnuClooz_Sources
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Sources, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Sources.Index = 16
        Me.mnuClooz_Sources.Text = "&Sources"
        '
        'mnuClooz_Repositories
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Repositories, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Repositories.Index = 17
        Me.mnuClooz_Repositories.Text = "Reposi&tories"
        '
        'mnuClooz_Research
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuClooz_Research, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuClooz_Research.Index = 18
        Me.mnuClooz_Research.Text = "Researc&h Logs"
        '
        'mnuSearch
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch.Index = 3
        Me.mnuSearch.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSearch_People, Me.mnuSearch_Business, Me.mnuSearch_Building, Me.MenuItem76, Me.mnuSearch_AllCensus, Me.mnuSearch_Canadian, Me.mnuSearch_French, Me.mnuSearch_German, Me.mnuSearch_Irish, Me.mnuSearch_Norwegian, Me.mnuSearch_UK, Me.mnuSearch_US, Me.MenuItem77, Me.mnuSearch_CensusSubst, Me.mnuSearch_Documents, Me.mnuSearch_Images, Me.mnuSearch_Source, Me.mnuSearch_Research, Me.MenuItem71, Me.mnuSearch_EntireDB})
        Me.mnuSearch.Text = "&Search"
        Me.mnuSearch.Visible = False
        '
        'mnuSearch_People
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_People, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_People.Index = 0
        Me.mnuSearch_People.Text = "&People"
        '
        'mnuSearch_Business
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Business, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Business.Index = 1
        Me.mnuSearch_Business.Text = "&Businesses"
        '
        'mnuSearch_Building
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Building, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Building.Index = 2
        Me.mnuSearch_Building.Text = "Buil&dings"
        '
        'MenuItem76
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem76, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem76.Index = 3
        Me.MenuItem76.Text = "-"
        '
        'mnuSearch_AllCensus
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_AllCensus, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_AllCensus.Index = 4
        Me.mnuSearch_AllCensus.Text = "&All Censuses"
        '
        'mnuSearch_Canadian
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Canadian, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Canadian.Index = 5
        Me.mnuSearch_Canadian.Text = "&Canadian Censuses"
        '
        'mnuSearch_French
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_French, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_French.Index = 6
        Me.mnuSearch_French.Text = "&French Censuses"
        '
        'mnuSearch_German
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_German, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_German.Index = 7
        Me.mnuSearch_German.Text = "&German Censuses"
        '
        'mnuSearch_Irish
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Irish, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Irish.Index = 8
        Me.mnuSearch_Irish.Text = "I&rish Censuses"
        '
        'mnuSearch_Norwegian
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Norwegian, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Norwegian.Index = 9
        Me.mnuSearch_Norwegian.Text = "Nor&wegian Censuses"
        '
        'mnuSearch_UK
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_UK, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_UK.Index = 10
        Me.mnuSearch_UK.Text = "U.&K. Censuses"
        '
        'mnuSearch_US
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_US, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_US.Index = 11
        Me.mnuSearch_US.Text = "&U.S. Censuses"
        '
        'MenuItem77
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem77, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem77.Index = 12
        Me.MenuItem77.Text = "-"
        '
        'mnuSearch_CensusSubst
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_CensusSubst, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_CensusSubst.Index = 13
        Me.mnuSearch_CensusSubst.Text = "Ce&nsus Substitutes"
        '
        'mnuSearch_Documents
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Documents, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Documents.Index = 14
        Me.mnuSearch_Documents.Text = "D&ocuments"
        '
        'mnuSearch_Images
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Images, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Images.Index = 15
        Me.mnuSearch_Images.Text = "&Images"
        '
        'mnuSearch_Source
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Source, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Source.Index = 16
        Me.mnuSearch_Source.Text = "&Sources"
        '
        'mnuSearch_Research
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_Research, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_Research.Index = 17
        Me.mnuSearch_Research.Text = "Researc&h Log"
        '
        'MenuItem71
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem71, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem71.Index = 18
        Me.MenuItem71.Text = "-"
        '
        'mnuSearch_EntireDB
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuSearch_EntireDB, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuSearch_EntireDB.Index = 19
        Me.mnuSearch_EntireDB.Text = "Entire Database"
        Me.mnuSearch_EntireDB.Visible = False
        '
        'MenuItem82
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem82, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem82.Index = 4
        Me.MenuItem82.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ShowGridMenuItem, Me.ShowCompositeMenuItem})
        Me.MenuItem82.Text = "View"
        '
        'ShowGridMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ShowGridMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ShowGridMenuItem.Index = 0
        Me.ShowGridMenuItem.Text = "Show Grid"
        '
        'ShowCompositeMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ShowCompositeMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ShowCompositeMenuItem.Index = 1
        Me.ShowCompositeMenuItem.Text = "Show Composite View"
        '
        'mnuReport
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuReport, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuReport.Index = 5
        Me.mnuReport.Shortcut = System.Windows.Forms.Shortcut.AltF1
        Me.mnuReport.Text = "&Reports"
        '
        'mnuHelp
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp.Index = 6
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_Help, Me.mnuHelp_KB, Me.mnuHelp_Support, Me.MenuItem73, Me.mnuHelp_Serial, Me.mnuHelp_Reg, Me.mnuHelp_License, Me.menuitemCheckUpdates, Me.MenuItem74, Me.mnuHelp_Website, Me.mnuHelp_About})
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.CtrlF1
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelp_Help
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_Help, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_Help.Index = 0
        Me.mnuHelp_Help.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp_Help.Text = "Clooz &Help"
        '
        'mnuHelp_KB
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_KB, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_KB.Index = 1
        Me.mnuHelp_KB.Text = "Clooz Support"
        '
        'mnuHelp_Support
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_Support, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_Support.Index = 2
        Me.mnuHelp_Support.Text = "email: Clooz Support"
        '
        'MenuItem73
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem73, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem73.Index = 3
        Me.MenuItem73.Text = "-"
        '
        'mnuHelp_Serial
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_Serial, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_Serial.Index = 4
        Me.mnuHelp_Serial.Text = "Enter Serial..."
        '
        'mnuHelp_Reg
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_Reg, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_Reg.Index = 5
        Me.mnuHelp_Reg.Text = "Register Clooz"
        '
        'mnuHelp_License
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_License, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_License.Index = 6
        Me.mnuHelp_License.Text = "License Status"
        '
        'menuitemCheckUpdates
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.menuitemCheckUpdates, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.menuitemCheckUpdates.Index = 7
        Me.menuitemCheckUpdates.Text = "Check for Updates..."
        '
        'MenuItem74
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem74, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem74.Index = 8
        Me.MenuItem74.Text = "-"
        '
        'mnuHelp_Website
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_Website, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_Website.Index = 9
        Me.mnuHelp_Website.Text = "Clooz Website"
        '
        'mnuHelp_About
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuHelp_About, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuHelp_About.Index = 10
        Me.mnuHelp_About.Text = "About Clooz"
        '
        'mnuReportsOLD
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.mnuReportsOLD, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.mnuReportsOLD.Index = 7
        Me.mnuReportsOLD.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem104, Me.MenuItem101, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem6, Me.MenuItem5, Me.MenuItem7, Me.MenuItem88})
        Me.mnuReportsOLD.Text = "&Reports"
        Me.mnuReportsOLD.Visible = False
        '
        'MenuItem104
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem104, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem104.Index = 0
        Me.MenuItem104.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem105, Me.MenuItem106, Me.MenuItem107})
        Me.MenuItem104.Text = "Buildings"
        '
        'MenuItem105
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem105, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem105.Index = 0
        Me.MenuItem105.Text = "&All Buildings"
        '
        'MenuItem106
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem106, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem106.Index = 1
        Me.MenuItem106.Text = "&Selected Locations"
        '
        'MenuItem107
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem107, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem107.Index = 2
        Me.MenuItem107.Text = "Select a &Building"
        '
        'MenuItem101
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem101, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem101.Index = 1
        Me.MenuItem101.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem102, Me.MenuItem109, Me.MenuItem108, Me.MenuItem103})
        Me.MenuItem101.Text = "Businesses"
        '
        'MenuItem102
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem102, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem102.Index = 0
        Me.MenuItem102.Text = "&All Businesses"
        '
        'MenuItem109
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem109, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem109.Index = 1
        Me.MenuItem109.Text = "Buildings by ID #"
        '
        'MenuItem108
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem108, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem108.Index = 2
        Me.MenuItem108.Text = "Selected &Locations"
        '
        'MenuItem103
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem103, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem103.Index = 3
        Me.MenuItem103.Text = "&Select a Business"
        '
        'MenuItem2
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem9, Me.MenuItem10})
        Me.MenuItem2.Text = "&Censuses"
        '
        'MenuItem8
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem8, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem8.Index = 0
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16})
        Me.MenuItem8.Text = "&Censuses by File #"
        '
        'MenuItem11
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem11, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "&All Censuses"
        '
        'MenuItem12
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem12, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "Selected &Counties"
        '
        'MenuItem13
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem13, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "&Selected Countries"
        '
        'MenuItem14
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem14, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "Selected States/&Provinces"
        '
        'MenuItem15
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem15, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem15.Index = 4
        Me.MenuItem15.Text = "Selected Surna&mes"
        '
        'MenuItem16
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem16, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem16.Index = 5
        Me.MenuItem16.Text = "Selected &Years "
        '
        'MenuItem9
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem9, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem9.Index = 1
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem32, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37})
        Me.MenuItem9.Text = "Censuses by &Year"
        '
        'MenuItem32
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem32, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem32.Index = 0
        Me.MenuItem32.Text = "&All Censuses"
        '
        'MenuItem33
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem33, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem33.Index = 1
        Me.MenuItem33.Text = "Selected &Counties"
        '
        'MenuItem34
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem34, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem34.Index = 2
        Me.MenuItem34.Text = "&Selected Countries"
        '
        'MenuItem35
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem35, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem35.Index = 3
        Me.MenuItem35.Text = "Selected States/&Provinces"
        '
        'MenuItem36
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem36, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem36.Index = 4
        Me.MenuItem36.Text = "Selected Surna&mes"
        '
        'MenuItem37
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem37, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem37.Index = 5
        Me.MenuItem37.Text = "Selected &Years"
        '
        'MenuItem10
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem10, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "S&elect a Census"
        '
        'MenuItem3
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem3, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem18, Me.MenuItem19})
        Me.MenuItem3.Text = "Ce&nsus Substitutes"
        '
        'MenuItem17
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem17, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem17.Index = 0
        Me.MenuItem17.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24, Me.MenuItem25})
        Me.MenuItem17.Text = "Census Substitutes by &File #"
        '
        'MenuItem20
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem20, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "&All Census Substitutes"
        '
        'MenuItem21
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem21, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem21.Index = 1
        Me.MenuItem21.Text = "Selected &Cities"
        '
        'MenuItem22
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem22, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "&Selected Countries"
        '
        'MenuItem23
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem23, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "Seleccted States/&Provinces"
        '
        'MenuItem24
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem24, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem24.Index = 4
        Me.MenuItem24.Text = "Selected Surna&mes"
        '
        'MenuItem25
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem25, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem25.Index = 5
        Me.MenuItem25.Text = "Selected &Years"
        '
        'MenuItem18
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem18, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem18.Index = 1
        Me.MenuItem18.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31})
        Me.MenuItem18.Text = "Census Substitutes by &Year"
        '
        'MenuItem26
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem26, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem26.Index = 0
        Me.MenuItem26.Text = "&All Census Substitutes"
        '
        'MenuItem27
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem27, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem27.Index = 1
        Me.MenuItem27.Text = "Selected &Cities"
        '
        'MenuItem28
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem28, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem28.Index = 2
        Me.MenuItem28.Text = "&Selected Countries"
        '
        'MenuItem29
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem29, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem29.Index = 3
        Me.MenuItem29.Text = "Selected State/&Provinces"
        '
        'MenuItem30
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem30, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem30.Index = 4
        Me.MenuItem30.Text = "Selected Surna&mes"
        '
        'MenuItem31
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem31, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem31.Index = 5
        Me.MenuItem31.Text = "Selected &Years"
        '
        'MenuItem19
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem19, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "Select a &Census Substitute"
        '
        'MenuItem4
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem4, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem38, Me.MenuItem39, Me.MenuItem40, Me.MenuItem41})
        Me.MenuItem4.Text = "Do&cuments"
        '
        'MenuItem38
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem38, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem38.Index = 0
        Me.MenuItem38.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem42, Me.MenuItem43, Me.MenuItem44})
        Me.MenuItem38.Text = "Documents by &Event"
        '
        'MenuItem42
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem42, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem42.Index = 0
        Me.MenuItem42.Text = "&All Documents"
        '
        'MenuItem43
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem43, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem43.Index = 1
        Me.MenuItem43.Text = "Selected &Events"
        '
        'MenuItem44
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem44, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem44.Index = 2
        Me.MenuItem44.Text = "Selected &Surnames"
        '
        'MenuItem39
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem39, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem39.Index = 1
        Me.MenuItem39.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem45, Me.MenuItem46, Me.MenuItem47, Me.MenuItem48, Me.MenuItem49, Me.MenuItem50, Me.MenuItem51, Me.MenuItem52})
        Me.MenuItem39.Text = "Documents by &File #"
        '
        'MenuItem45
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem45, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem45.Index = 0
        Me.MenuItem45.Text = "&All Documents"
        '
        'MenuItem46
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem46, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem46.Index = 1
        Me.MenuItem46.Text = "&Selected Cities"
        '
        'MenuItem47
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem47, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem47.Index = 2
        Me.MenuItem47.Text = "Selecte&d Counties"
        '
        'MenuItem48
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem48, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem48.Index = 3
        Me.MenuItem48.Text = "Selected &Countries"
        '
        'MenuItem49
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem49, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem49.Index = 4
        Me.MenuItem49.Text = "Selected &Parishes"
        '
        'MenuItem50
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem50, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem50.Index = 5
        Me.MenuItem50.Text = "Selected S&tates"
        '
        'MenuItem51
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem51, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem51.Index = 6
        Me.MenuItem51.Text = "Selected S&urnames"
        '
        'MenuItem52
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem52, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem52.Index = 7
        Me.MenuItem52.Text = "Selected To&wnships"
        '
        'MenuItem40
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem40, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem40.Index = 2
        Me.MenuItem40.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem53, Me.MenuItem54, Me.MenuItem55})
        Me.MenuItem40.Text = "Documents by &Year"
        '
        'MenuItem53
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem53, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem53.Index = 0
        Me.MenuItem53.Text = "All &Documents"
        '
        'MenuItem54
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem54, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem54.Index = 1
        Me.MenuItem54.Text = "Selected &Events"
        '
        'MenuItem55
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem55, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem55.Index = 2
        Me.MenuItem55.Text = "Selected &Surnames"
        '
        'MenuItem41
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem41, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem41.Index = 3
        Me.MenuItem41.Text = "&Select a Document"
        '
        'MenuItem6
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem6, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem6.Index = 5
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem61, Me.MenuItem95, Me.MenuItem98, Me.MenuItem62, Me.MenuItem63, Me.MenuItem64})
        Me.MenuItem6.Text = "&Images"
        '
        'MenuItem61
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem61, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem61.Index = 0
        Me.MenuItem61.Text = "&All Images"
        '
        'MenuItem95
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem95, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem95.Index = 1
        Me.MenuItem95.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem96, Me.MenuItem97})
        Me.MenuItem95.Text = "&Maps by Event"
        '
        'MenuItem96
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem96, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem96.Index = 0
        Me.MenuItem96.Text = "&All Maps"
        '
        'MenuItem97
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem97, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem97.Index = 1
        Me.MenuItem97.Text = "&Selected Events"
        '
        'MenuItem98
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem98, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem98.Index = 2
        Me.MenuItem98.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem99, Me.MenuItem100})
        Me.MenuItem98.Text = "Maps &by File #"
        '
        'MenuItem99
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem99, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem99.Index = 0
        Me.MenuItem99.Text = "&All Maps"
        '
        'MenuItem100
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem100, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem100.Index = 1
        Me.MenuItem100.Text = "&Selected Locations"
        '
        'MenuItem62
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem62, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem62.Index = 3
        Me.MenuItem62.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem65, Me.MenuItem66})
        Me.MenuItem62.Text = "Photos by &Event"
        '
        'MenuItem65
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem65, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem65.Index = 0
        Me.MenuItem65.Text = "&All Photos"
        '
        'MenuItem66
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem66, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem66.Index = 1
        Me.MenuItem66.Text = "Selected &Events"
        '
        'MenuItem63
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem63, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem63.Index = 4
        Me.MenuItem63.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem67, Me.MenuItem68})
        Me.MenuItem63.Text = "Photos by &File #"
        '
        'MenuItem67
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem67, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem67.Index = 0
        Me.MenuItem67.Text = "&All Photos w/People"
        '
        'MenuItem68
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem68, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem68.Index = 1
        Me.MenuItem68.Text = "Selected Surna&mes"
        '
        'MenuItem64
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem64, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem64.Index = 5
        Me.MenuItem64.Text = "&Select an Image"
        '
        'MenuItem5
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem5, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem5.Index = 6
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem56, Me.MenuItem57, Me.MenuItem58})
        Me.MenuItem5.Text = "&People"
        '
        'MenuItem56
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem56, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem56.Index = 0
        Me.MenuItem56.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem59, Me.MenuItem60})
        Me.MenuItem56.Text = "&All People"
        '
        'MenuItem59
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem59, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem59.Index = 0
        Me.MenuItem59.Text = "By ID#"
        '
        'MenuItem60
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem60, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem60.Index = 1
        Me.MenuItem60.Text = "By &Surname"
        '
        'MenuItem57
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem57, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem57.Index = 1
        Me.MenuItem57.Text = "&Selected Surnames"
        '
        'MenuItem58
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem58, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem58.Index = 2
        Me.MenuItem58.Text = "Select a &Person"
        '
        'MenuItem7
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem7, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem7.Index = 7
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem69, Me.MenuItem110})
        Me.MenuItem7.Text = "&Sources"
        '
        'MenuItem69
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem69, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem69.Index = 0
        Me.MenuItem69.Text = "&All Sources"
        '
        'MenuItem110
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem110, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem110.Index = 1
        Me.MenuItem110.Text = "&Select a Source"
        '
        'MenuItem88
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem88, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem88.Index = 8
        Me.MenuItem88.Text = "Researc&h Calendars"
        '
        'MenuItem72
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MenuItem72, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MenuItem72.Index = 8
        Me.MenuItem72.Text = "Test"
        Me.MenuItem72.Visible = False
        '
        'dlgOpen
        '
        Me.dlgOpen.AutoUpgradeEnabled = False
        Me.C1DynamicHelp1.SetHelpTopic(Me.dlgOpen, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        '
        'dlgSave
        '
        Me.dlgSave.AutoUpgradeEnabled = False
        Me.dlgSave.FileName = "doc1"
        Me.C1DynamicHelp1.SetHelpTopic(Me.dlgSave, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        '
        'expBar
        '
        Me.expBar.BackColorAlphaMode = Janus.Windows.ExplorerBar.AlphaMode.UseAlpha
        Me.expBar.BackgroundFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.expBar.BackgroundFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.expBar.BlendColor = System.Drawing.Color.White
        Me.expBar.BorderStyle = Janus.Windows.ExplorerBar.BorderStyle.Flat
        Me.expBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.expBar.Effect = Janus.Windows.ExplorerBar.Effect.Shadow
        Me.expBar.FlatBorderColor = System.Drawing.SystemColors.Control
        ExplorerBarGroup1.Expanded = False
        ExplorerBarGroup1.ImageIndex = 9
        ExplorerBarItem1.Key = "itemAdd"
        ExplorerBarItem1.Text = "Add Person"
        ExplorerBarItem2.Key = "itemUpdate"
        ExplorerBarItem2.Text = "Update Person"
        ExplorerBarItem2.Visible = False
        ExplorerBarItem3.Key = "itemDelete"
        ExplorerBarItem3.Text = "Delete Person"
        ExplorerBarItem3.Visible = False
        ExplorerBarGroup1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2, ExplorerBarItem3})
        ExplorerBarGroup1.Key = EXP_GROUP_KEY_PEOPLE
        ExplorerBarGroup1.Text = "People"
        ExplorerBarGroup2.Expanded = False
        ExplorerBarGroup2.ImageIndex = 11
        ExplorerBarItem4.Key = "itemAdd"
        ExplorerBarItem4.Text = "Add Business"
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem4})
        ExplorerBarGroup2.Key = EXP_GROUP_KEY_BUSINESSES
        ExplorerBarGroup2.Text = "Businesses"
        ExplorerBarGroup3.Expanded = False
        ExplorerBarGroup3.ImageIndex = 7
        ExplorerBarItem5.Key = "itemAdd"
        ExplorerBarItem5.Text = "Add Building"
        ExplorerBarGroup3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem5})
        ExplorerBarGroup3.Key = EXP_GROUP_KEY_BUILDINGS
        ExplorerBarGroup3.Text = "Buildings"
        ExplorerBarGroup4.Expanded = False
        ExplorerBarGroup4.ImageIndex = 0
        ExplorerBarItem6.Key = "keyHead"
        ExplorerBarItem6.Text = "Generic Head of Household"
        ExplorerBarItem7.Key = "keyEvery"
        ExplorerBarItem7.Text = "Generic Every Member"
        ExplorerBarGroup4.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem6, ExplorerBarItem7})
        ExplorerBarGroup4.Key = EXP_GROUP_KEY_ALL_CENSUSES
        ExplorerBarGroup4.Text = "All Censuses"
        ExplorerBarGroup5.Expanded = False
        ExplorerBarGroup5.ImageIndex = 3
        ExplorerBarItem8.Key = "Population"
        ExplorerBarItem8.Text = "Nominal"
        ExplorerBarItem9.Indent = 20
        ExplorerBarItem9.Key = "key1851_2"
        ExplorerBarItem9.Text = "1851/2"
        ExplorerBarItem10.Indent = 20
        ExplorerBarItem10.Key = "key1861"
        ExplorerBarItem10.Text = "1861"
        ExplorerBarItem11.Indent = 20
        ExplorerBarItem11.Key = "key1871"
        ExplorerBarItem11.Text = "1871"
        ExplorerBarItem12.Indent = 20
        ExplorerBarItem12.Key = "key1881"
        ExplorerBarItem12.Text = "1881"
        ExplorerBarItem13.Indent = 20
        ExplorerBarItem13.Key = "key1891"
        ExplorerBarItem13.Text = "1891"
        ExplorerBarItem14.Indent = 20
        ExplorerBarItem14.Key = "key1901"
        ExplorerBarItem14.Text = "1901"
        ExplorerBarItem15.Indent = 20
        ExplorerBarItem15.Key = "key1906"
        ExplorerBarItem15.Text = "1906"
        ExplorerBarItem16.Indent = 20
        ExplorerBarItem16.Key = "key1911"
        ExplorerBarItem16.Text = "1911"
        ExplorerBarItem17.Indent = 20
        ExplorerBarItem17.Key = "key1916"
        ExplorerBarItem17.Text = "1916"
        ExplorerBarItem18.Indent = 20
        ExplorerBarItem18.Key = "key1921"
        ExplorerBarItem18.Text = "1921"
        ExplorerBarItem19.Indent = 20
        ExplorerBarItem19.Key = "key1921Newfoundland"
        ExplorerBarItem19.Text = "1921 (Newfoundland)"
        ExplorerBarItem20.Indent = 20
        ExplorerBarItem20.Key = "key1935Newfoundland"
        ExplorerBarItem20.Text = "1935 (Newfoundland)"
        ExplorerBarItem21.Indent = 20
        ExplorerBarItem21.Key = "key1945Newfoundland"
        ExplorerBarItem21.Text = "1945 (Newfoundland)"
        ExplorerBarItem22.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem22.Key = "Agricultural"
        ExplorerBarItem22.Text = "Agricultural"
        ExplorerBarItem23.Indent = 20
        ExplorerBarItem23.Key = "key1861Ag"
        ExplorerBarItem23.Text = "1861"
        ExplorerBarItem24.Indent = 20
        ExplorerBarItem24.Key = "key1871Ag"
        ExplorerBarItem24.Text = "1871"
        ExplorerBarItem25.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem25.Key = "Buildings"
        ExplorerBarItem25.Text = "Buildings, Lands, Churches, Schools"
        ExplorerBarItem26.Indent = 20
        ExplorerBarItem26.Key = "key1871Bldg"
        ExplorerBarItem26.Text = "1871"
        ExplorerBarItem27.Indent = 20
        ExplorerBarItem27.Key = "key1901Bldg"
        ExplorerBarItem27.Text = "1901"
        ExplorerBarItem28.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem28.Key = "Business/Industrial"
        ExplorerBarItem28.Text = "Business/Industrial"
        ExplorerBarItem29.Indent = 20
        ExplorerBarItem29.Key = "key1871Industrial"
        ExplorerBarItem29.Text = "1871"
        ExplorerBarItem30.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem30.Key = "Mortality"
        ExplorerBarItem30.Text = "Mortality"
        ExplorerBarItem31.Indent = 20
        ExplorerBarItem31.Key = "key1871Mort"
        ExplorerBarItem31.Text = "1871"
        ExplorerBarItem32.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem32.Key = "Manufacturing"
        ExplorerBarItem32.Text = "Manufacturing"
        ExplorerBarItem33.Indent = 20
        ExplorerBarItem33.Key = "key1871Man"
        ExplorerBarItem33.Text = "1871"
        ExplorerBarGroup5.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem8, ExplorerBarItem9, ExplorerBarItem10, ExplorerBarItem11, ExplorerBarItem12, ExplorerBarItem13, ExplorerBarItem14, ExplorerBarItem15, ExplorerBarItem16, ExplorerBarItem17, ExplorerBarItem18, ExplorerBarItem19, ExplorerBarItem20, ExplorerBarItem21, ExplorerBarItem22, ExplorerBarItem23, ExplorerBarItem24, ExplorerBarItem25, ExplorerBarItem26, ExplorerBarItem27, ExplorerBarItem28, ExplorerBarItem29, ExplorerBarItem30, ExplorerBarItem31, ExplorerBarItem32, ExplorerBarItem33})
        ExplorerBarGroup5.Key = EXP_GROUP_KEY_CAN_CENSUSES
        ExplorerBarGroup5.Text = "Canadian Censuses"
        ExplorerBarGroup6.Expanded = False
        ExplorerBarGroup6.ImageIndex = 15
        ExplorerBarItem34.Key = "key1831"
        ExplorerBarItem34.Text = "1831"
        ExplorerBarItem35.Key = "key1836"
        ExplorerBarItem35.Text = "1836"
        ExplorerBarItem36.Key = "key1841"
        ExplorerBarItem36.Text = "1841"
        ExplorerBarItem37.Key = "key1846"
        ExplorerBarItem37.Text = "1846"
        ExplorerBarItem38.Key = "key1851"
        ExplorerBarItem38.Text = "1851"
        ExplorerBarItem39.Key = "key1856"
        ExplorerBarItem39.Text = "1856"
        ExplorerBarItem40.Key = "key1861"
        ExplorerBarItem40.Text = "1861"
        ExplorerBarItem41.Key = "key1866"
        ExplorerBarItem41.Text = "1866"
        ExplorerBarItem42.Key = "key1872"
        ExplorerBarItem42.Text = "1872"
        ExplorerBarItem43.Key = "key1876"
        ExplorerBarItem43.Text = "1876"
        ExplorerBarItem44.Key = "key1881"
        ExplorerBarItem44.Text = "1881"
        ExplorerBarItem45.Key = "key1886"
        ExplorerBarItem45.Text = "1886"
        ExplorerBarItem46.Key = "key1891"
        ExplorerBarItem46.Text = "1891"
        ExplorerBarItem47.Key = "key1896"
        ExplorerBarItem47.Text = "1896"
        ExplorerBarItem48.Key = "key1901"
        ExplorerBarItem48.Text = "1901"
        ExplorerBarGroup6.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem34, ExplorerBarItem35, ExplorerBarItem36, ExplorerBarItem37, ExplorerBarItem38, ExplorerBarItem39, ExplorerBarItem40, ExplorerBarItem41, ExplorerBarItem42, ExplorerBarItem43, ExplorerBarItem44, ExplorerBarItem45, ExplorerBarItem46, ExplorerBarItem47, ExplorerBarItem48})
        ExplorerBarGroup6.Key = EXP_GROUP_KEY_FR_CENSUSES
        ExplorerBarGroup6.Text = "French Censuses"
        ExplorerBarGroup7.Expanded = False
        ExplorerBarGroup7.ImageIndex = 17
        ExplorerBarItem49.Key = "key_1819_Mecklenburg_Schwerin"
        ExplorerBarItem49.Text = "1819 Mecklenburg Schwerin"
        ExplorerBarGroup7.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem49})
        ExplorerBarGroup7.Key = EXP_GROUP_KEY_GR_CENSUSES
        ExplorerBarGroup7.Text = "German Censuses"
        ExplorerBarGroup8.Expanded = False
        ExplorerBarGroup8.ImageIndex = 4
        ExplorerBarItem50.Key = "key1901"
        ExplorerBarItem50.Text = "1901"
        ExplorerBarItem51.Key = "key1911"
        ExplorerBarItem51.Text = "1911"
        ExplorerBarGroup8.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem50, ExplorerBarItem51})
        ExplorerBarGroup8.Key = EXP_GROUP_KEY_IR_CENSUSES
        ExplorerBarGroup8.Text = "Irish Censuses"
        ExplorerBarGroup9.Expanded = False
        ExplorerBarGroup9.ImageIndex = 8
        ExplorerBarItem52.Key = "key1801"
        ExplorerBarItem52.Text = "1801"
        ExplorerBarItem53.Key = "key1865"
        ExplorerBarItem53.Text = "1865"
        ExplorerBarItem54.Key = "key1875"
        ExplorerBarItem54.Text = "1875"
        ExplorerBarItem55.Key = "key1900"
        ExplorerBarItem55.Text = "1900"
        ExplorerBarGroup9.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem52, ExplorerBarItem53, ExplorerBarItem54, ExplorerBarItem55})
        ExplorerBarGroup9.Key = EXP_GROUP_KEY_NRW_CENSUSES
        ExplorerBarGroup9.Text = "Norwegian Censuses"
        ExplorerBarGroup10.Expanded = False
        ExplorerBarGroup10.ImageIndex = 5
        ExplorerBarItem56.Key = "key1841"
        ExplorerBarItem56.Text = "1841"
        ExplorerBarItem57.Key = "key1851"
        ExplorerBarItem57.Text = "1851"
        ExplorerBarItem58.Key = "key1861"
        ExplorerBarItem58.Text = "1861"
        ExplorerBarItem59.Key = "key1871"
        ExplorerBarItem59.Text = "1871"
        ExplorerBarItem60.Key = "key1881"
        ExplorerBarItem60.Text = "1881"
        ExplorerBarItem61.Key = "key1891"
        ExplorerBarItem61.Text = "1891"
        ExplorerBarItem62.Key = "key1901"
        ExplorerBarItem62.Text = "1901"
        ExplorerBarItem63.Key = "key1911"
        ExplorerBarItem63.Text = "1911"
        ExplorerBarGroup10.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem56, ExplorerBarItem57, ExplorerBarItem58, ExplorerBarItem59, ExplorerBarItem60, ExplorerBarItem61, ExplorerBarItem62, ExplorerBarItem63})
        ExplorerBarGroup10.Key = EXP_GROUP_KEY_UK_CENSUSES
        ExplorerBarGroup10.Text = "U.K. Censuses"
        ExplorerBarGroup11.Expanded = False
        ExplorerBarGroup11.ImageIndex = 13
        ExplorerBarItem64.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem64.Key = "Population"
        ExplorerBarItem64.Text = "Population Schedules"
        ExplorerBarItem65.Indent = 20
        ExplorerBarItem65.Key = "key1790"
        ExplorerBarItem65.Text = "1790"
        ExplorerBarItem66.Indent = 20
        ExplorerBarItem66.Key = "key1800"
        ExplorerBarItem66.Text = "1800"
        ExplorerBarItem67.Indent = 20
        ExplorerBarItem67.Key = "key1810"
        ExplorerBarItem67.Text = "1810"
        ExplorerBarItem68.Indent = 20
        ExplorerBarItem68.Key = "key1820"
        ExplorerBarItem68.Text = "1820"
        ExplorerBarItem69.Indent = 20
        ExplorerBarItem69.Key = "key1830"
        ExplorerBarItem69.Text = "1830"
        ExplorerBarItem70.Indent = 20
        ExplorerBarItem70.Key = "key1840"
        ExplorerBarItem70.Text = "1840"
        ExplorerBarItem71.Indent = 20
        ExplorerBarItem71.Key = "key1850"
        ExplorerBarItem71.Text = "1850"
        ExplorerBarItem72.Indent = 20
        ExplorerBarItem72.Key = "key1860"
        ExplorerBarItem72.Text = "1860"
        ExplorerBarItem73.Indent = 20
        ExplorerBarItem73.Key = "key1870"
        ExplorerBarItem73.Text = "1870"
        ExplorerBarItem74.Indent = 20
        ExplorerBarItem74.Key = "key1880"
        ExplorerBarItem74.Text = "1880"
        ExplorerBarItem75.Indent = 20
        ExplorerBarItem75.Key = "key1885"
        ExplorerBarItem75.Text = "1885"
        ExplorerBarItem76.Indent = 20
        ExplorerBarItem76.Key = "key1890Special"
        ExplorerBarItem76.Text = "1890 Veterans"
        ExplorerBarItem77.Indent = 20
        ExplorerBarItem77.Key = "key1900"
        ExplorerBarItem77.Text = "1900"
        ExplorerBarItem78.Indent = 20
        ExplorerBarItem78.Key = "key1910"
        ExplorerBarItem78.Text = "1910"
        ExplorerBarItem79.Indent = 20
        ExplorerBarItem79.Key = "key1920"
        ExplorerBarItem79.Text = "1920"
        ExplorerBarItem80.Indent = 20
        ExplorerBarItem80.Key = "key1930"
        ExplorerBarItem80.Text = "1930"
        ExplorerBarItem81.Indent = 20
        ExplorerBarItem81.Key = "key1940"
        ExplorerBarItem81.Text = "1940"
        ExplorerBarItem82.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem82.Key = "Mortality"
        ExplorerBarItem82.Text = "Mortality Schedules"
        ExplorerBarItem83.Indent = 20
        ExplorerBarItem83.Key = "key1850mort"
        ExplorerBarItem83.Text = "1850"
        ExplorerBarItem84.Indent = 20
        ExplorerBarItem84.Key = "key1860mort"
        ExplorerBarItem84.Text = "1860"
        ExplorerBarItem85.Indent = 20
        ExplorerBarItem85.Key = "key1870mort"
        ExplorerBarItem85.Text = "1870"
        ExplorerBarItem86.Indent = 20
        ExplorerBarItem86.Key = "key1880mort"
        ExplorerBarItem86.Text = "1880"
        ExplorerBarItem87.Indent = 20
        ExplorerBarItem87.Key = "key1885mort"
        ExplorerBarItem87.Text = "1885"
        ExplorerBarItem88.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem88.Key = "Agriculture"
        ExplorerBarItem88.Text = "Agriculture Schedules"
        ExplorerBarItem89.Indent = 20
        ExplorerBarItem89.Key = "key1850agr"
        ExplorerBarItem89.Text = "1850"
        ExplorerBarItem90.Indent = 20
        ExplorerBarItem90.Key = "key1860agr"
        ExplorerBarItem90.Text = "1860"
        ExplorerBarItem91.Indent = 20
        ExplorerBarItem91.Key = "key1870agr"
        ExplorerBarItem91.Text = "1870"
        ExplorerBarItem92.Indent = 20
        ExplorerBarItem92.Key = "key1880agr"
        ExplorerBarItem92.Text = "1880"
        ExplorerBarItem93.Indent = 20
        ExplorerBarItem93.Key = "key1885agr"
        ExplorerBarItem93.Text = "1885"
        ExplorerBarItem94.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem94.Key = "Manufacturers"
        ExplorerBarItem94.Text = "Manufacturers' Schedules"
        ExplorerBarItem95.Indent = 20
        ExplorerBarItem95.Key = "key1850man"
        ExplorerBarItem95.Text = "1850"
        ExplorerBarItem96.Indent = 20
        ExplorerBarItem96.Key = "key1860man"
        ExplorerBarItem96.Text = "1860"
        ExplorerBarItem97.Indent = 20
        ExplorerBarItem97.Key = "key1870man"
        ExplorerBarItem97.Text = "1870"
        ExplorerBarItem98.Indent = 20
        ExplorerBarItem98.Key = "key1880man"
        ExplorerBarItem98.Text = "1880"
        ExplorerBarItem99.Indent = 20
        ExplorerBarItem99.Key = "key1885man"
        ExplorerBarItem99.Text = "1885"
        ExplorerBarItem100.ItemType = Janus.Windows.ExplorerBar.ItemType.Label
        ExplorerBarItem100.Key = "DDD Schedules"
        ExplorerBarItem100.Text = "DDD Schedules"
        ExplorerBarItem101.Indent = 20
        ExplorerBarItem101.Key = "key1880ddd"
        ExplorerBarItem101.Text = "1880"
        ExplorerBarGroup11.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem64, ExplorerBarItem65, ExplorerBarItem66, ExplorerBarItem67, ExplorerBarItem68, ExplorerBarItem69, ExplorerBarItem70, ExplorerBarItem71, ExplorerBarItem72, ExplorerBarItem73, ExplorerBarItem74, ExplorerBarItem75, ExplorerBarItem76, ExplorerBarItem77, ExplorerBarItem78, ExplorerBarItem79, ExplorerBarItem80, ExplorerBarItem81, ExplorerBarItem82, ExplorerBarItem83, ExplorerBarItem84, ExplorerBarItem85, ExplorerBarItem86, ExplorerBarItem87, ExplorerBarItem88, ExplorerBarItem89, ExplorerBarItem90, ExplorerBarItem91, ExplorerBarItem92, ExplorerBarItem93, ExplorerBarItem94, ExplorerBarItem95, ExplorerBarItem96, ExplorerBarItem97, ExplorerBarItem98, ExplorerBarItem99, ExplorerBarItem100, ExplorerBarItem101})
        ExplorerBarGroup11.Key = EXP_GROUP_KEY_US_CENSUSES
        ExplorerBarGroup11.Text = "U.S. Censuses"
        ExplorerBarGroup12.Expanded = False
        ExplorerBarGroup12.ImageIndex = 14
        ExplorerBarItem102.Key = "keyDirectory"
        ExplorerBarItem102.Text = "Directory"
        ExplorerBarItem103.Indent = 20
        ExplorerBarItem103.Key = "keyDirPopulation"
        ExplorerBarItem103.Text = "Population"
        ExplorerBarItem104.Indent = 20
        ExplorerBarItem104.Key = "keyDirReligious"
        ExplorerBarItem104.Text = "Religious"
        ExplorerBarItem105.Indent = 20
        ExplorerBarItem105.Key = "keyDirFarm"
        ExplorerBarItem105.Text = "Farm"
        ExplorerBarItem106.Indent = 20
        ExplorerBarItem106.Key = "keyDirSchool"
        ExplorerBarItem106.Text = "School"
        ExplorerBarItem107.Key = "keyTaxRecord"
        ExplorerBarItem107.Text = "Tax Record"
        ExplorerBarItem108.Key = "keyIrishValuation"
        ExplorerBarItem108.Text = "Irish Valuation"
        ExplorerBarItem109.Key = "keyIrishTitheApplotments"
        ExplorerBarItem109.Text = "Irish Tithe Applotments"
        ExplorerBarItem110.Key = "keyVotersList"
        ExplorerBarItem110.Text = "Voters' List"
        ExplorerBarGroup12.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem102, ExplorerBarItem103, ExplorerBarItem104, ExplorerBarItem105, ExplorerBarItem106, ExplorerBarItem107, ExplorerBarItem108, ExplorerBarItem109, ExplorerBarItem110})
        ExplorerBarGroup12.Key = EXP_GROUP_KEY_CENSUS_SUBST
        ExplorerBarGroup12.Text = "Census Substitutes"
        ExplorerBarGroup13.Expanded = False
        ExplorerBarGroup13.ImageIndex = 12
        ExplorerBarItem111.Key = "Generic Document"
        ExplorerBarItem111.Text = "Generic Document"
        ExplorerBarItem112.Key = "Birth Record"
        ExplorerBarItem112.Text = "Birth Record"
        ExplorerBarItem113.Key = "Correspondence"
        ExplorerBarItem113.Text = "Correspondence"
        ExplorerBarItem114.Key = "Death Record"
        ExplorerBarItem114.Text = "Death Record"
        ExplorerBarItem115.Key = "Deed"
        ExplorerBarItem115.Text = "Deed"
        ExplorerBarItem116.Key = "Funeral/Burial Record"
        ExplorerBarItem116.Text = "Funeral/Burial Record"
        ExplorerBarItem117.Key = "Marriage Record"
        ExplorerBarItem117.Text = "Marriage Record"
        ExplorerBarItem118.Key = "Naturalization"
        ExplorerBarItem118.Text = "Naturalization"
        ExplorerBarItem119.Key = "Passenger List, Early"
        ExplorerBarItem119.Text = "Passenger List, Early"
        ExplorerBarItem120.Key = "Passenger List, Later"
        ExplorerBarItem120.Text = "Passenger List, Later"
        ExplorerBarItem121.Key = "SSDI"
        ExplorerBarItem121.Text = "SSDI"
        ExplorerBarGroup13.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem111, ExplorerBarItem112, ExplorerBarItem113, ExplorerBarItem114, ExplorerBarItem115, ExplorerBarItem116, ExplorerBarItem117, ExplorerBarItem118, ExplorerBarItem119, ExplorerBarItem120, ExplorerBarItem121})
        ExplorerBarGroup13.Key = EXP_GROUP_KEY_DOCUMENTS
        ExplorerBarGroup13.Text = "Documents"
        ExplorerBarGroup14.Expanded = False
        ExplorerBarGroup14.ImageIndex = 10
        ExplorerBarItem122.Key = "keyMap"
        ExplorerBarItem122.Text = "Map"
        ExplorerBarItem123.Key = "keyPhoto"
        ExplorerBarItem123.Text = "Photo"
        ExplorerBarGroup14.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem122, ExplorerBarItem123})
        ExplorerBarGroup14.Key = EXP_GROUP_KEY_IMAGES
        ExplorerBarGroup14.Text = "Images"
        ExplorerBarGroup15.Expanded = False
        ExplorerBarGroup15.ImageIndex = 1
        ExplorerBarItem124.Key = "Book"
        ExplorerBarItem124.Text = "Book"
        ExplorerBarItem125.Key = "Certificate"
        ExplorerBarItem125.Text = "Certificate"
        ExplorerBarItem126.Key = "Document"
        ExplorerBarItem126.Text = "Document"
        ExplorerBarItem127.Key = "Image"
        ExplorerBarItem127.Text = "Image"
        ExplorerBarItem128.Key = "Journal"
        ExplorerBarItem128.Text = "Journal"
        ExplorerBarItem129.Key = "Newspaper"
        ExplorerBarItem129.Text = "Newspaper"
        ExplorerBarItem130.Key = "Register"
        ExplorerBarItem130.Text = "Register"
        ExplorerBarItem131.Key = "Website"
        ExplorerBarItem131.Text = "Website"
        ExplorerBarGroup15.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem124, ExplorerBarItem125, ExplorerBarItem126, ExplorerBarItem127, ExplorerBarItem128, ExplorerBarItem129, ExplorerBarItem130, ExplorerBarItem131})
        ExplorerBarGroup15.Key = EXP_GROUP_KEY_SOURCES
        ExplorerBarGroup15.Text = "Sources"
        ExplorerBarGroup16.Expanded = False
        ExplorerBarGroup16.ImageIndex = 16
        ExplorerBarItem132.Key = "keyNewEntry"
        ExplorerBarItem132.Text = "Add Research Log"
        ExplorerBarGroup16.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem132})
        ExplorerBarGroup16.Key = EXP_GROUP_KEY_RESEARCH
        ExplorerBarGroup16.Text = "Research Log"
        ExplorerBarGroup17.Expanded = False
        ExplorerBarItem133.Key = "keyCities"
        ExplorerBarItem133.Text = "Cities"
        ExplorerBarItem134.Key = "keyCounties"
        ExplorerBarItem134.Text = "Counties"
        ExplorerBarItem135.Key = "keyCountries"
        ExplorerBarItem135.Text = "Countries"
        ExplorerBarItem136.Key = "keyDistricts"
        ExplorerBarItem136.Text = "Districts"
        ExplorerBarItem137.Key = "keyEstablishments"
        ExplorerBarItem137.Text = "Establishments"
        ExplorerBarItem138.Key = "keyEvents"
        ExplorerBarItem138.Text = "Events"
        ExplorerBarItem139.Key = "keyFarms"
        ExplorerBarItem139.Text = "Farms"
        ExplorerBarItem140.Key = "keyGivenNames"
        ExplorerBarItem140.Text = "Given Names"
        ExplorerBarItem141.Key = "keyItemTypes"
        ExplorerBarItem141.Text = "Item Types"
        ExplorerBarItem142.Key = "keyLocations"
        ExplorerBarItem142.Text = "Locations"
        ExplorerBarItem143.Key = "keyMediaTypes"
        ExplorerBarItem143.Text = "Media Types"
        ExplorerBarItem144.Key = "keyNames"
        ExplorerBarItem144.Text = "Names"
        ExplorerBarItem145.Key = "keyNationalities"
        ExplorerBarItem145.Text = "Nationalities"
        ExplorerBarItem146.Key = "keyOccupations"
        ExplorerBarItem146.Text = "Occupations"
        ExplorerBarItem147.Key = "keyParishes"
        ExplorerBarItem147.Text = "Parishes"
        ExplorerBarItem148.Key = "keyPlaces"
        ExplorerBarItem148.Text = "Places"
        ExplorerBarItem149.Key = "keyRelations"
        ExplorerBarItem149.Text = "Relationships"
        ExplorerBarItem150.Key = "keyReligions"
        ExplorerBarItem150.Text = "Religions"
        ExplorerBarItem151.Key = "keyRepositories"
        ExplorerBarItem151.Text = "Repositories"
        ExplorerBarItem151.Visible = False
        ExplorerBarItem152.Key = "keyRoles"
        ExplorerBarItem152.Text = "Roles"
        ExplorerBarItem153.Key = "keyStates"
        ExplorerBarItem153.Text = "States"
        ExplorerBarItem154.Key = "keyStreets"
        ExplorerBarItem154.Text = "Streets"
        ExplorerBarItem155.Key = "keySubjects"
        ExplorerBarItem155.Text = "Subjects"
        ExplorerBarItem156.Key = "keySurnames"
        ExplorerBarItem156.Text = "Surnames"
        ExplorerBarItem157.Key = "keyTownships"
        ExplorerBarItem157.Text = "Townships"
        ExplorerBarItem158.Key = "keyTypes"
        ExplorerBarItem158.Text = "Types"
        ExplorerBarItem159.Key = "keyVillages"
        ExplorerBarItem159.Text = "Villages"
        ExplorerBarGroup17.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem133, ExplorerBarItem134, ExplorerBarItem135, ExplorerBarItem136, ExplorerBarItem137, ExplorerBarItem138, ExplorerBarItem139, ExplorerBarItem140, ExplorerBarItem141, ExplorerBarItem142, ExplorerBarItem143, ExplorerBarItem144, ExplorerBarItem145, ExplorerBarItem146, ExplorerBarItem147, ExplorerBarItem148, ExplorerBarItem149, ExplorerBarItem150, ExplorerBarItem151, ExplorerBarItem152, ExplorerBarItem153, ExplorerBarItem154, ExplorerBarItem155, ExplorerBarItem156, ExplorerBarItem157, ExplorerBarItem158, ExplorerBarItem159})
        ExplorerBarGroup17.Key = EXP_GROUP_KEY_LISTS
        ExplorerBarGroup17.Text = "Lists"
        ExplorerBarGroup18.Expanded = False
        ExplorerBarItem160.Key = "keyNewEntry"
        ExplorerBarItem160.Text = "Add Repository"
        ExplorerBarGroup18.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem160})
        ExplorerBarGroup18.Key = EXP_GROUP_KEY_REPOSITORY
        ExplorerBarGroup18.Text = "Repositories"
        ExplorerBarGroup19.Expanded = False
        ExplorerBarGroup19.Key = EXP_GROUP_KEY_REPORTS
        ExplorerBarGroup19.Text = "Reports"
        ExplorerBarItem161.Key = "keyNewClooz"
        ExplorerBarItem161.Text = "Merge data from another Clooz database"
        ExplorerBarItem161.Visible = False
        ExplorerBarItem162.Key = "keyNewLegacy"
        ExplorerBarItem162.Text = "Copy data to/from a Legacy database"
        ExplorerBarItem162.Visible = False
        ExplorerBarItem163.Key = "keyNewFamilyHistorian"
        ExplorerBarItem163.Text = "Copy data to/from the Family Historian"
        ExplorerBarItem163.Visible = False
        ExplorerBarItem164.Key = "keyNewRootsMagic"
        ExplorerBarItem164.Text = "Copy data to/from RootsMagic"
        ExplorerBarItem164.Visible = False
        ExplorerBarItem165.Key = "keyNewAncestralQuest"
        ExplorerBarItem165.Text = "Copy data to/from Ancestral Quest (GEDCOM)"
        ExplorerBarItem165.Visible = False
        ExplorerBarItem166.Key = "keyNewFTM"
        ExplorerBarItem166.Text = "Copy data to/from Family Tree Maker (GEDCOM)"
        ExplorerBarItem166.Visible = False
        ExplorerBarItem167.Key = "keyNewTMG"
        ExplorerBarItem167.Text = "Copy data to/from The Master Genealogist"
        ExplorerBarItem167.Visible = False
        ExplorerBarItem168.Key = "keyNewGedcom"
        ExplorerBarItem168.Text = "Copy data to/from a GEDCOM file"
        ExplorerBarItem168.Visible = False
        ExplorerBarGroup20.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem161, ExplorerBarItem162, ExplorerBarItem163, ExplorerBarItem164, ExplorerBarItem165, ExplorerBarItem166, ExplorerBarItem167, ExplorerBarItem168})
        ExplorerBarGroup20.Key = EXP_GROUP_KEY_FILELINKS
        ExplorerBarGroup20.Text = "External File Links"
        Me.expBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3, ExplorerBarGroup4, ExplorerBarGroup5, ExplorerBarGroup6, ExplorerBarGroup7, ExplorerBarGroup8, ExplorerBarGroup9, ExplorerBarGroup10, ExplorerBarGroup11, ExplorerBarGroup12, ExplorerBarGroup13, ExplorerBarGroup14, ExplorerBarGroup15, ExplorerBarGroup16, ExplorerBarGroup17, ExplorerBarGroup18, ExplorerBarGroup19, ExplorerBarGroup20})
        Me.expBar.GroupsFormatStyle.BackColor = System.Drawing.Color.White
        Me.expBar.GroupsFormatStyle.BackColorGradient = System.Drawing.SystemColors.ActiveBorder
        Me.expBar.GroupsFormatStyle.BackgroundGradientMode = Janus.Windows.ExplorerBar.BackgroundGradientMode.Horizontal
        Me.expBar.HeaderRoundedCorners = Janus.Windows.ExplorerBar.HeaderRoundCorners.Both
        Me.C1DynamicHelp1.SetHelpTopic(Me.expBar, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.expBar.HoverItemFormatStyle.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.expBar.ImageList = Me.ImageList2
        Me.expBar.ItemsFormatStyle.Blend = 0.55!
        Me.expBar.ItemsFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.expBar.Location = New System.Drawing.Point(0, 0)
        Me.expBar.Name = "expBar"
        Me.expBar.ShowToolTips = False
        Me.expBar.Size = New System.Drawing.Size(200, 428)
        Me.expBar.TabIndex = 0
        Me.expBar.TabStop = False
        Me.expBar.VerticalScrollBar = Janus.Windows.ExplorerBar.VerticalScrollBar.Automatic
        Me.expBar.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        '
        'grdMain
        '
        Me.grdMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdMain.CellToolTip = Janus.Windows.GridEX.CellToolTip.TruncatedText
        Me.grdMain.ContextMenuStrip = Me.grdMainContextMenu
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdMain.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.FromArgb(212, 208, 200)
        Me.grdMain.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.FromArgb(212, 208, 200)
        Me.grdMain.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.FromArgb(219, 216, 209)
        Me.grdMain.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.FromArgb(219, 216, 209)
        Me.C1DynamicHelp1.SetHelpTopic(Me.grdMain, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.grdMain.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.Size = New System.Drawing.Size(886, 403)
        Me.grdMain.TabIndex = 4
        Me.grdMain.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.grdMain.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'grdMainContextMenu
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.grdMainContextMenu, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.grdMainContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem, Me.EditDetailsToolStripMenuItem, Me.altEditToolstripMenuItem, Me.ToolStripMenuItem1, Me.DeleteItemToolStripMenuItem, Me.addtlSeparatorToolStripMenuItem, Me.MergeToolStripMenuItem, Me.CloneToolStripMenuItem, Me.XferToolStripMenuItem, Me.ToolStripMenuItem6, Me.ShowToolStripToolStripMenuItem, Me.ShowGroupingAreaToolStripMenuItem, Me.ShowAlternateIDToolStripMenuItem, Me.SyncIDToolStripMenuItem1, Me.SyncIDToolStripMenuItem2, Me.SyncIDToolStripMenuItem3, Me.SyncIDToolStripMenuItem4, Me.ToolStripSeparator1, Me.SelectSyncFileToolStripMenuItem, Me.ExtSrcToolStripMenuItem, Me.ResetFileSyncMenuItem, Me.xferSyncMenuItem})
        Me.grdMainContextMenu.Name = "grdMainContextMenu"
        Me.grdMainContextMenu.Size = New System.Drawing.Size(249, 424)
        '
        'editToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.editToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.editToolStripMenuItem.Text = "Edit Item"
        '
        'EditDetailsToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.EditDetailsToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.EditDetailsToolStripMenuItem.Name = "EditDetailsToolStripMenuItem"
        Me.EditDetailsToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.EditDetailsToolStripMenuItem.Text = "Edit Document Details for Person"
        '
        'altEditToolstripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.altEditToolstripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.altEditToolstripMenuItem.Name = "altEditToolstripMenuItem"
        Me.altEditToolstripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.altEditToolstripMenuItem.Text = "Edit Alt ID(s)"
        '
        'ToolStripMenuItem1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ToolStripMenuItem1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(245, 6)
        Me.ToolStripMenuItem1.Visible = False
        '
        'DeleteItemToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.DeleteItemToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.DeleteItemToolStripMenuItem.Name = "DeleteItemToolStripMenuItem"
        Me.DeleteItemToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.DeleteItemToolStripMenuItem.Text = "Delete Item(s)"
        Me.DeleteItemToolStripMenuItem.Visible = False
        '
        'addtlSeparatorToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.addtlSeparatorToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.addtlSeparatorToolStripMenuItem.Name = "addtlSeparatorToolStripMenuItem"
        Me.addtlSeparatorToolStripMenuItem.Size = New System.Drawing.Size(245, 6)
        Me.addtlSeparatorToolStripMenuItem.Visible = False
        '
        'MergeToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.MergeToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.MergeToolStripMenuItem.Name = "MergeToolStripMenuItem"
        Me.MergeToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.MergeToolStripMenuItem.Text = "Merge People"
        Me.MergeToolStripMenuItem.Visible = False
        '
        'CloneToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.CloneToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.CloneToolStripMenuItem.Name = "CloneToolStripMenuItem"
        Me.CloneToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CloneToolStripMenuItem.Text = "Clone a Person"
        Me.CloneToolStripMenuItem.Visible = False
        '
        'XferToolStripMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.XferToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.XferToolStripMenuItem.Name = "XferToolStripMenuItem"
        Me.XferToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.XferToolStripMenuItem.Text = "Export Item"
        '
        'ToolStripMenuItem6
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ToolStripMenuItem6, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(245, 6)
        '
        'ShowToolStripToolStripMenuItem
        '
        Me.ShowToolStripToolStripMenuItem.Checked = True
        Me.ShowToolStripToolStripMenuItem.CheckOnClick = True
        Me.ShowToolStripToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C1DynamicHelp1.SetHelpTopic(Me.ShowToolStripToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ShowToolStripToolStripMenuItem.Name = "ShowToolStripToolStripMenuItem"
        Me.ShowToolStripToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ShowToolStripToolStripMenuItem.Text = "Show Search Tool Bar"
        Me.ShowToolStripToolStripMenuItem.ToolTipText = "Display tool strip with special grid functions"
        '
        'ShowGroupingAreaToolStripMenuItem
        '
        Me.ShowGroupingAreaToolStripMenuItem.Checked = True
        Me.ShowGroupingAreaToolStripMenuItem.CheckOnClick = True
        Me.ShowGroupingAreaToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C1DynamicHelp1.SetHelpTopic(Me.ShowGroupingAreaToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ShowGroupingAreaToolStripMenuItem.Name = "ShowGroupingAreaToolStripMenuItem"
        Me.ShowGroupingAreaToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ShowGroupingAreaToolStripMenuItem.Text = "Show Group-By box"
        Me.ShowGroupingAreaToolStripMenuItem.ToolTipText = "Display Group By box"
        '
        'ShowAlternateIDToolStripMenuItem
        '
        Me.ShowAlternateIDToolStripMenuItem.Checked = True
        Me.ShowAlternateIDToolStripMenuItem.CheckOnClick = True
        Me.ShowAlternateIDToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C1DynamicHelp1.SetHelpTopic(Me.ShowAlternateIDToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ShowAlternateIDToolStripMenuItem.Name = "ShowAlternateIDToolStripMenuItem"
        Me.ShowAlternateIDToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ShowAlternateIDToolStripMenuItem.Text = "Show Alternate ID Column"
        '
        'SyncIDToolStripMenuItem1
        '
        Me.SyncIDToolStripMenuItem1.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.SyncIDToolStripMenuItem1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.SyncIDToolStripMenuItem1.Name = "SyncIDToolStripMenuItem1"
        Me.SyncIDToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.SyncIDToolStripMenuItem1.Text = "Show External ID (RIN)"
        Me.SyncIDToolStripMenuItem1.Visible = False
        '
        'SyncIDToolStripMenuItem2
        '
        Me.SyncIDToolStripMenuItem2.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.SyncIDToolStripMenuItem2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.SyncIDToolStripMenuItem2.Name = "SyncIDToolStripMenuItem2"
        Me.SyncIDToolStripMenuItem2.Size = New System.Drawing.Size(248, 22)
        Me.SyncIDToolStripMenuItem2.Text = "Show User ID or Reference"
        Me.SyncIDToolStripMenuItem2.Visible = False
        '
        'SyncIDToolStripMenuItem3
        '
        Me.SyncIDToolStripMenuItem3.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.SyncIDToolStripMenuItem3, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.SyncIDToolStripMenuItem3.Name = "SyncIDToolStripMenuItem3"
        Me.SyncIDToolStripMenuItem3.Size = New System.Drawing.Size(248, 22)
        Me.SyncIDToolStripMenuItem3.Text = "Show AFN"
        Me.SyncIDToolStripMenuItem3.Visible = False
        '
        'SyncIDToolStripMenuItem4
        '
        Me.SyncIDToolStripMenuItem4.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.SyncIDToolStripMenuItem4, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.SyncIDToolStripMenuItem4.Name = "SyncIDToolStripMenuItem4"
        Me.SyncIDToolStripMenuItem4.Size = New System.Drawing.Size(248, 22)
        Me.SyncIDToolStripMenuItem4.Text = "Show Familysearch ID"
        Me.SyncIDToolStripMenuItem4.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ToolStripSeparator1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'SelectSyncFileToolStripMenuItem
        '
        Me.SelectSyncFileToolStripMenuItem.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.SelectSyncFileToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.SelectSyncFileToolStripMenuItem.Name = "SelectSyncFileToolStripMenuItem"
        Me.SelectSyncFileToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.SelectSyncFileToolStripMenuItem.Text = "Set as Primary"
        '
        'ExtSrcToolStripMenuItem
        '
        Me.ExtSrcToolStripMenuItem.CheckOnClick = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.ExtSrcToolStripMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ExtSrcToolStripMenuItem.Name = "ExtSrcToolStripMenuItem"
        Me.ExtSrcToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ExtSrcToolStripMenuItem.Text = "Show External Source ID"
        '
        'ResetFileSyncMenuItem
        '
        Me.ResetFileSyncMenuItem.Enabled = False
        Me.C1DynamicHelp1.SetHelpTopic(Me.ResetFileSyncMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ResetFileSyncMenuItem.Name = "ResetFileSyncMenuItem"
        Me.ResetFileSyncMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ResetFileSyncMenuItem.Text = "Reset file location/name"
        Me.ResetFileSyncMenuItem.Visible = False
        '
        'xferSyncMenuItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.xferSyncMenuItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.xferSyncMenuItem.Name = "xferSyncMenuItem"
        Me.xferSyncMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.xferSyncMenuItem.Text = "Transfer Synchronization"
        '
        'dlgFolder
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.dlgFolder, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        '
        'HelpProvider1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.HelpProvider1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.BindingNavigator1)
        Me.PanelBottom.Controls.Add(Me.C1DynamicHelp1)
        Me.PanelBottom.Controls.Add(Me.vtMain)
        Me.PanelBottom.Controls.Add(Me.grdMain)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelp1.SetHelpTopic(Me.PanelBottom, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.PanelBottom.Location = New System.Drawing.Point(200, 25)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(886, 403)
        Me.PanelBottom.TabIndex = 2
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigator1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(853, 25)
        Me.BindingNavigator1.TabIndex = 6
        Me.BindingNavigator1.Text = "BindingNavigator1"
        Me.BindingNavigator1.Visible = False
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorAddNewItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'BindingNavigatorCountItem
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorCountItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorDeleteItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorMoveFirstItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorMovePreviousItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorSeparator, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorPositionItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorSeparator1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorMoveNextItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorMoveLastItem, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.BindingNavigatorSeparator2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'C1DynamicHelp1
        '
        Me.C1DynamicHelp1.HelpSource = "D:\My Programs\Clooz\Clooz35WC\bin\x86\Release\Clooz.chm"
        Me.C1DynamicHelp1.Location = New System.Drawing.Point(853, 0)
        Me.C1DynamicHelp1.Name = "C1DynamicHelp1"
        Me.C1DynamicHelp1.Size = New System.Drawing.Size(33, 403)
        Me.C1DynamicHelp1.TabIndex = 0
        Me.C1DynamicHelp1.TabStop = False
        Me.C1DynamicHelp1.Visible = False
        '
        'ImageList1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ImageList1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "binoc16.png")
        Me.ImageList1.Images.SetKeyName(1, "binoc16_d.png")
        Me.ImageList1.Images.SetKeyName(2, "binoc16_h.png")
        Me.ImageList1.Images.SetKeyName(3, "filter_green16.png")
        Me.ImageList1.Images.SetKeyName(4, "filter_green16_d.png")
        Me.ImageList1.Images.SetKeyName(5, "filter_green16_h.png")
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.panelUpdate)
        Me.PanelTop.Controls.Add(Me.GridToolStrip)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1DynamicHelp1.SetHelpTopic(Me.PanelTop, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.PanelTop.Location = New System.Drawing.Point(200, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(886, 25)
        Me.PanelTop.TabIndex = 1
        '
        'panelUpdate
        '
        Me.panelUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.panelUpdate.Controls.Add(Me.btnExpWarning)
        Me.panelUpdate.Controls.Add(Me.UpdateDisplay1)
        Me.panelUpdate.Controls.Add(Me.ToolStripUpdate)
        Me.C1DynamicHelp1.SetHelpTopic(Me.panelUpdate, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.panelUpdate.Location = New System.Drawing.Point(736, 0)
        Me.panelUpdate.Margin = New System.Windows.Forms.Padding(0)
        Me.panelUpdate.Name = "panelUpdate"
        Me.panelUpdate.Size = New System.Drawing.Size(150, 24)
        Me.panelUpdate.TabIndex = 3
        '
        'btnExpWarning
        '
        Me.btnExpWarning.BackColor = System.Drawing.SystemColors.Control
        Me.btnExpWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpWarning.ForeColor = System.Drawing.Color.DarkRed
        Me.C1DynamicHelp1.SetHelpTopic(Me.btnExpWarning, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.btnExpWarning.Location = New System.Drawing.Point(0, 0)
        Me.btnExpWarning.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExpWarning.Name = "btnExpWarning"
        Me.btnExpWarning.Size = New System.Drawing.Size(149, 23)
        Me.btnExpWarning.TabIndex = 10
        Me.btnExpWarning.Text = "Updating expires in 30 days"
        Me.btnExpWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExpWarning.UseVisualStyleBackColor = False
        Me.btnExpWarning.Visible = False
        '
        'UpdateDisplay1
        '
        Me.UpdateDisplay1.ApplicationName = "Clooz"
        Me.UpdateDisplay1.AutoHideDelaySeconds = 10
        Me.UpdateDisplay1.AutoStart = False
        Me.UpdateDisplay1.DisplayMode = Kjs.AppLife.Update.Controller.ControllerDisplayMode.Compact
        Me.C1DynamicHelp1.SetHelpTopic(Me.UpdateDisplay1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.UpdateDisplay1.Location = New System.Drawing.Point(35, 3)
        Me.UpdateDisplay1.Margin = New System.Windows.Forms.Padding(0)
        Me.UpdateDisplay1.Name = "UpdateDisplay1"
        Me.UpdateDisplay1.NoUpdateCustomText = Nothing
        Me.UpdateDisplay1.NoUpdateImageLarge = CType(resources.GetObject("UpdateDisplay1.NoUpdateImageLarge"), System.Drawing.Image)
        Me.UpdateDisplay1.NoUpdateImageSmall = CType(resources.GetObject("UpdateDisplay1.NoUpdateImageSmall"), System.Drawing.Image)
        Me.UpdateDisplay1.Padding = New System.Windows.Forms.Padding(0)
        Me.UpdateDisplay1.ReadyToApplyCustomText = Nothing
        Me.UpdateDisplay1.ReadyToApplyImageLarge = CType(resources.GetObject("UpdateDisplay1.ReadyToApplyImageLarge"), System.Drawing.Image)
        Me.UpdateDisplay1.ReadyToApplyImageSmall = CType(resources.GetObject("UpdateDisplay1.ReadyToApplyImageSmall"), System.Drawing.Image)
        Me.UpdateDisplay1.Size = New System.Drawing.Size(106, 18)
        Me.UpdateDisplay1.SummaryCustomHtml = Nothing
        Me.UpdateDisplay1.SummaryCustomText = Nothing
        Me.UpdateDisplay1.TabIndex = 0
        Me.UpdateDisplay1.TabStop = False
        Me.UpdateDisplay1.UpdateController = Me.CloozUpdateController
        '
        'CloozUpdateController
        '
        Me.CloozUpdateController.ApplicationId = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.CloozUpdateController.BypassProxyOnLocal = True
        Me.CloozUpdateController.ElevationType = Kjs.AppLife.Update.Controller.UpdateElevationType.AppLifeUpdateService
        Me.CloozUpdateController.EnableAutoChaining = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.CloozUpdateController, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.CloozUpdateController.PublicKeyToken = resources.GetString("CloozUpdateController.PublicKeyToken")
        Me.CloozUpdateController.UpdateLocation = "http://updates.example/updates"
        Me.CloozUpdateController.UseHostAssemblyVersion = True
        '
        'ToolStripUpdate
        '
        Me.ToolStripUpdate.CanOverflow = False
        Me.ToolStripUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripUpdate.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.C1DynamicHelp1.SetHelpTopic(Me.ToolStripUpdate, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ToolStripUpdate.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripUpdate.Name = "ToolStripUpdate"
        Me.ToolStripUpdate.Size = New System.Drawing.Size(150, 24)
        Me.ToolStripUpdate.TabIndex = 0
        '
        'GridToolStrip
        '
        Me.GridToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DynamicHelp1.SetHelpTopic(Me.GridToolStrip, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.GridToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.GridToolStrip.Margin = New System.Windows.Forms.Padding(0)
        Me.GridToolStrip.Name = "GridToolStrip"
        Me.GridToolStrip.Size = New System.Drawing.Size(886, 25)
        Me.GridToolStrip.TabIndex = 8
        Me.GridToolStrip.TabStop = False
        '
        'StatusStrip
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.StatusStrip, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.StatusStrip.Location = New System.Drawing.Point(0, 393)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1086, 22)
        Me.StatusStrip.TabIndex = 9
        Me.StatusStrip.Visible = False
        '
        'StatusStrip1
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.StatusStrip1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.userToolStripStatusLabel, Me.primaryfileToolStripStatusLabel, Me.filterToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1086, 24)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'userToolStripStatusLabel
        '
        Me.userToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.userToolStripStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.C1DynamicHelp1.SetHelpTopic(Me.userToolStripStatusLabel, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.userToolStripStatusLabel.Name = "userToolStripStatusLabel"
        Me.userToolStripStatusLabel.Size = New System.Drawing.Size(83, 19)
        Me.userToolStripStatusLabel.Text = "Current User: "
        Me.userToolStripStatusLabel.ToolTipText = "Changed records will be shown as updated by this user."
        '
        'primaryfileToolStripStatusLabel
        '
        Me.primaryfileToolStripStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.C1DynamicHelp1.SetHelpTopic(Me.primaryfileToolStripStatusLabel, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.primaryfileToolStripStatusLabel.Image = CType(resources.GetObject("primaryfileToolStripStatusLabel.Image"), System.Drawing.Image)
        Me.primaryfileToolStripStatusLabel.Name = "primaryfileToolStripStatusLabel"
        Me.primaryfileToolStripStatusLabel.Size = New System.Drawing.Size(972, 19)
        Me.primaryfileToolStripStatusLabel.Spring = True
        Me.primaryfileToolStripStatusLabel.Text = "Primary external file: None"
        Me.primaryfileToolStripStatusLabel.ToolTipText = "Identifies the file currently selected to display external IDs from."
        '
        'filterToolStripStatusLabel
        '
        Me.filterToolStripStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.C1DynamicHelp1.SetHelpTopic(Me.filterToolStripStatusLabel, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.filterToolStripStatusLabel.Image = CType(resources.GetObject("filterToolStripStatusLabel.Image"), System.Drawing.Image)
        Me.filterToolStripStatusLabel.Name = "filterToolStripStatusLabel"
        Me.filterToolStripStatusLabel.Size = New System.Drawing.Size(16, 19)
        Me.filterToolStripStatusLabel.ToolTipText = "List is currently filtered"
        '
        'menuitemResetGridSettings
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.menuitemResetGridSettings, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.menuitemResetGridSettings.Index = -1
        Me.menuitemResetGridSettings.Text = "Reset Grid Layout Settings"
        '
        'vtBindingSource
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.vtBindingSource, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        '
        'vtMain
        '
        Me.vtMain.AllowDrop = False
        Me.vtMain.AllowRowResize = False
        Me.vtMain.AllowUserPinnedColumns = False
        Me.vtMain.AllowUserShowHideColumns = False
        Me.vtMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtMain.Columns.Add(Me.colMain1)
        Me.vtMain.Columns.Add(Me.colMain2)
        Me.vtMain.Columns.Add(Me.colMain3)
        Me.vtMain.Columns.Add(Me.colMain4)
        Me.vtMain.Columns.Add(Me.colAlternatePersonID)
        Me.vtMain.Columns.Add(Me.colSyncID)
        Me.vtMain.Columns.Add(Me.colSyncID2)
        Me.vtMain.Columns.Add(Me.colSyncID3)
        Me.vtMain.Columns.Add(Me.colSyncID4)
        Me.vtMain.ContextMenuStrip = Me.grdMainContextMenu
        Me.vtMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtMain.HeaderHeight = 38
        Me.vtMain.HeaderHotStyle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.vtMain.HeaderHotStyle.BorderColor = System.Drawing.SystemColors.Highlight
        Me.vtMain.HeaderHotStyle.ForeColor = System.Drawing.Color.Black
        Me.vtMain.HeaderHotStyle.GradientColor = System.Drawing.SystemColors.ActiveCaption
        Me.vtMain.HeaderPressedStyle.BackColor = System.Drawing.Color.LightSkyBlue
        Me.vtMain.HeaderPressedStyle.BorderColor = System.Drawing.SystemColors.Highlight
        Me.vtMain.HeaderPressedStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtMain.HeaderPressedStyle.BorderWidth = 1
        Me.vtMain.HeaderStyle.BackColor = System.Drawing.SystemColors.Control
        Me.vtMain.HeaderStyle.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.vtMain.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtMain.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtMain.HeaderStyle.BorderWidth = 1
        Me.vtMain.HeaderStyle.WordWrap = True
        Me.C1DynamicHelp1.SetHelpTopic(Me.vtMain, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.vtMain.Location = New System.Drawing.Point(0, 0)
        Me.vtMain.MainColumn = Me.colMain1
        Me.vtMain.Name = "vtMain"
        Me.vtMain.RowEvenStyle.BorderColor = System.Drawing.Color.AliceBlue
        Me.vtMain.RowHeaderWidth = 0
        Me.vtMain.RowOddStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.vtMain.ShowRootRow = False
        Me.vtMain.Size = New System.Drawing.Size(886, 403)
        Me.vtMain.StyleTemplate = Infralution.Controls.VirtualTree.StyleTemplate.Classic
        Me.vtMain.TabIndex = 5
        Me.vtMain.UseThemedHeaders = False
        Me.vtMain.Visible = False
        '
        'colMain1
        '
        Me.colMain1.Caption = Nothing
        Me.C1DynamicHelp1.SetHelpTopic(Me.colMain1, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colMain1.Hidable = False
        Me.colMain1.Movable = False
        Me.colMain1.Name = "colMain1"
        Me.colMain1.Pinned = True
        Me.colMain1.ShowPinIcon = False
        Me.colMain1.Width = 160
        '
        'colMain2
        '
        Me.colMain2.Caption = Nothing
        Me.C1DynamicHelp1.SetHelpTopic(Me.colMain2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colMain2.Hidable = False
        Me.colMain2.Movable = False
        Me.colMain2.Name = "colMain2"
        Me.colMain2.Pinned = True
        Me.colMain2.ShowPinIcon = False
        Me.colMain2.Width = 250
        '
        'colMain3
        '
        Me.colMain3.Caption = Nothing
        Me.C1DynamicHelp1.SetHelpTopic(Me.colMain3, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colMain3.Hidable = False
        Me.colMain3.Movable = False
        Me.colMain3.Name = "colMain3"
        Me.colMain3.Pinned = True
        Me.colMain3.ShowPinIcon = False
        Me.colMain3.Width = 250
        '
        'colMain4
        '
        Me.colMain4.Caption = Nothing
        Me.C1DynamicHelp1.SetHelpTopic(Me.colMain4, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colMain4.Name = "colMain4"
        Me.colMain4.Width = 250
        '
        'colAlternatePersonID
        '
        Me.colAlternatePersonID.Caption = Nothing
        Me.colAlternatePersonID.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.C1DynamicHelp1.SetHelpTopic(Me.colAlternatePersonID, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colAlternatePersonID.Name = "colAlternatePersonID"
        Me.colAlternatePersonID.Sortable = False
        '
        'colSyncID
        '
        Me.colSyncID.Caption = Nothing
        Me.colSyncID.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.C1DynamicHelp1.SetHelpTopic(Me.colSyncID, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colSyncID.Name = "colSyncID"
        Me.colSyncID.Sortable = False
        '
        'colSyncID2
        '
        Me.colSyncID2.Caption = Nothing
        Me.colSyncID2.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.C1DynamicHelp1.SetHelpTopic(Me.colSyncID2, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colSyncID2.Name = "colSyncID2"
        Me.colSyncID2.Sortable = False
        '
        'colSyncID3
        '
        Me.colSyncID3.Caption = Nothing
        Me.colSyncID3.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.C1DynamicHelp1.SetHelpTopic(Me.colSyncID3, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colSyncID3.Name = "colSyncID3"
        Me.colSyncID3.Sortable = False
        '
        'colSyncID4
        '
        Me.colSyncID4.Caption = Nothing
        Me.colSyncID4.CellStyle.HorzAlignment = System.Drawing.StringAlignment.Center
        Me.C1DynamicHelp1.SetHelpTopic(Me.colSyncID4, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.colSyncID4.Name = "colSyncID4"
        Me.colSyncID4.Sortable = False
        '
        'ExpWarningTimer
        '
        Me.C1DynamicHelp1.SetHelpTopic(Me.ExpWarningTimer, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.ExpWarningTimer.Interval = 4000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1086, 452)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.expBar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.C1DynamicHelp1.SetHelpTopic(Me, CType(Nothing, C1.Win.C1DynamicHelp.MapItem))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Clooz"
        CType(Me.expBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grdMainContextMenu.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBottom.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.panelUpdate.ResumeLayout(False)
        Me.panelUpdate.PerformLayout()
        CType(Me.UpdateDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.vtBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vtMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
