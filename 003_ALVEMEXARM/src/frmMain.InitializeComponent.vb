Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.C1MainMenu1 = New C1.Win.C1Command.C1MainMenu()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.c1Command1 = New C1.Win.C1Command.C1Command()
        Me.c1Command2 = New C1.Win.C1Command.C1Command()
        Me.C1Command4 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLinkCommonSettings = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command34 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink84 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command86 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLinkBasicSettings = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command35 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink90 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdMonikartanValinta = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink73 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command71 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink65 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command61 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink47 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command41 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink77 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command80 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink39 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command81 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink91 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command93 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink93 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAnturiMoottorilampoJanniteOtsikot = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink94 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAnturiImuilmalampoJanniteOtsikot = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink95 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAnturi3Janniteotsikot = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink49 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command42 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink51 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command44 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink96 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAnturi3LampotilaSkaala = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink92 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command94 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink48 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command45 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink50 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command43 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink42 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command36 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink46 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command40 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink45 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command39 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink44 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command38 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink66 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command64 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink67 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command62 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink43 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command63 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink136 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command105 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink137 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command115 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink162 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command137 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink164 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CmdKnockThreshold = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink163 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CmdKnockBasic = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command6 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink14 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command21 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink15 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command13 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink16 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command14 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command11 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command18 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command17 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink157 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command134 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command10 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink22 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command20 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink21 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command19 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink23 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command22 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink11 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command79 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink41 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command82 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink30 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command29 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink168 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command159 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink17 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command15 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink26 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command24 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink27 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command25 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink18 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command26 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink19 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command16 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink28 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command27 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink29 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command28 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink116 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdLambdaTavoite2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink20 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command30 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink106 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command99 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink107 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdKerroinasetus1 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink108 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdKerroinasetus2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink109 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdKerroinasetus3 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink110 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdKerroinasetus4 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink161 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command136 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command7 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command8 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink32 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command33 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink24 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command32 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink31 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command31 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink181 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command162 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink179 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command163 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink180 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command161 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink111 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command92 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink112 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdSytytyskorjaus1 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink113 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdSytytyskorjaus2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink114 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdSytytyskorjaus3 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink115 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdSytytyskorjaus4 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink75 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command73 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink40 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command37 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink76 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command72 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink141 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command119 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink165 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command141 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink166 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command153 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink175 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command151 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink169 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command145 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink167 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command143 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink176 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command152 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink173 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command149 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink174 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command150 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink88 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command90 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink85 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command87 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink89 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command91 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink87 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command89 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink86 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command88 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink69 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command66 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink71 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command69 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink104 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command95 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink70 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command67 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink101 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopAsetus2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink102 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopAsetus3 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink103 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopAsetus4 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink105 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command96 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink72 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command70 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink98 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopTavoite2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink99 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopTavoite3 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink100 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdAhtopTavoite4 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink97 = New C1.Win.C1Command.C1CommandLink()
        Me.c1V = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink151 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command128 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink152 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command129 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink153 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command130 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink154 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command131 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink150 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command127 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink82 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command84 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink81 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command83 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink52 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command46 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink54 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command47 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink68 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command68 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink83 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command85 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink53 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command48 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink117 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command100 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink122 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command104 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink120 = New C1.Win.C1Command.C1CommandLink()
        Me.C1cmdSahkokaasuAsetukset = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink118 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command103 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink143 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command120 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink145 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command121 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink144 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command122 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink146 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command123 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink147 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command124 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink149 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command126 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink148 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command125 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink74 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command74 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink78 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command75 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink79 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command76 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink80 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command77 = New C1.Win.C1Command.C1Command()
        Me.C1Command3 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command5 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command9 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command12 = New C1.Win.C1Command.C1Command()
        Me.C1Command23 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink25 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandMenu1 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink34 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandMenu2 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink36 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandMenu3 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink38 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command49 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink56 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command50 = New C1.Win.C1Command.C1Command()
        Me.C1Command58 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu4 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink37 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink62 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink57 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command52 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink61 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command57 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink139 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command117 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink138 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command116 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink140 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command118 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink58 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command53 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink60 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command56 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink35 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command55 = New C1.Win.C1Command.C1Command()
        Me.C1Command51 = New C1.Win.C1Command.C1Command()
        Me.C1Command54 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu5 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink64 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command59 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink155 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command132 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink63 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command60 = New C1.Win.C1Command.C1Command()
        Me.C1Command65 = New C1.Win.C1Command.C1Command()
        Me.C1Command78 = New C1.Win.C1Command.C1Command()
        Me.C1Command97 = New C1.Win.C1Command.C1Command()
        Me.C1Command98 = New C1.Win.C1Command.C1Command()
        Me.C1Command101 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink119 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command102 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink121 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandDatalog = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink130 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command109 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink129 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command108 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu7 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink132 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command111 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink131 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command110 = New C1.Win.C1Command.C1Command()
        Me.C1CommandDatalogOpen = New C1.Win.C1Command.C1Command()
        Me.C1Command106 = New C1.Win.C1Command.C1Command()
        Me.C1Command107 = New C1.Win.C1Command.C1Command()
        Me.C1Command112 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu8 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink135 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command114 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink134 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command113 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu6 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink124 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink156 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command133 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink128 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink127 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink126 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandMenu9 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink160 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command135 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink159 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink59 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command138 = New C1.Win.C1Command.C1Command()
        Me.C1Command139 = New C1.Win.C1Command.C1Command()
        Me.C1Command140 = New C1.Win.C1Command.C1CommandControl()
        Me.C1Command142 = New C1.Win.C1Command.C1Command()
        Me.C1Command144 = New C1.Win.C1Command.C1Command()
        Me.C1Command146 = New C1.Win.C1Command.C1Command()
        Me.C1Command147 = New C1.Win.C1Command.C1Command()
        Me.C1Command148 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu10 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink171 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command155 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink177 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command157 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink178 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command158 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink170 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command154 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink172 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command156 = New C1.Win.C1Command.C1Command()
        Me.C1Command160 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink33 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink133 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink123 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink125 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink142 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink158 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink55 = New C1.Win.C1Command.C1CommandLink()
        Me.tmr_checksum = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Comm1 = New Comm64.Comm()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbldate = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSendAll = New System.Windows.Forms.Timer(Me.components)
        Me.C1CommandLink182 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command164 = New C1.Win.C1Command.C1Command()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 470)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(781, 25)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(100, 20)
        Me.ToolStripStatusLabel4.Text = "ComPort: -"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(250, 20)
        Me.ToolStripStatusLabel3.Text = "Connection: No connection"
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.BackColor = System.Drawing.Color.Silver
        Me.ToolStripProgressBar1.MarqueeAnimationSpeed = 10
        Me.ToolStripProgressBar1.Maximum = 10000
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 19)
        Me.ToolStripProgressBar1.Step = 0
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(91, 20)
        Me.ToolStripStatusLabel2.Text = "ƒ(checksum)"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(127, 20)
        Me.ToolStripStatusLabel1.Text = "Mode: OFFLINE"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 4000
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'C1MainMenu1
        '
        Me.C1MainMenu1.AccessibleName = "Menu Bar"
        Me.C1MainMenu1.BackColor = System.Drawing.Color.Black
        Me.C1MainMenu1.BackHiColor = System.Drawing.Color.DimGray
        Me.C1MainMenu1.BackImageInImageBar = True
        Me.C1MainMenu1.CausesValidation = False
        Me.C1MainMenu1.CommandHolder = Me.C1CommandHolder1
        Me.C1MainMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink33, Me.C1CommandLink3, Me.C1CommandLink133, Me.C1CommandLink123, Me.C1CommandLink125, Me.C1CommandLink142, Me.C1CommandLink158, Me.C1CommandLink55})
        Me.C1MainMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1MainMenu1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1MainMenu1.ForeColor = System.Drawing.Color.White
        Me.C1MainMenu1.ForeHiColor = System.Drawing.Color.DimGray
        Me.C1MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.C1MainMenu1.Name = "C1MainMenu1"
        Me.C1MainMenu1.Size = New System.Drawing.Size(781, 18)
        Me.C1MainMenu1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1MainMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.c1Command1)
        Me.C1CommandHolder1.Commands.Add(Me.c1Command2)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command34)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command35)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command61)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command41)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command36)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command13)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command14)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command11)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command10)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command15)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command16)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command7)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command8)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command33)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command32)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command31)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command66)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command69)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command70)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command67)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command5)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command9)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command12)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command17)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command18)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command19)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command20)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command21)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command22)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command23)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command24)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command25)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command26)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command27)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command28)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command29)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command30)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu2)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command37)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command38)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command39)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command40)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command42)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command43)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command44)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command45)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command46)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command47)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command48)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command49)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command50)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command58)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command51)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command52)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command53)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command54)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command55)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command56)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command57)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu5)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command59)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command60)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command62)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command63)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command64)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command65)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command68)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command71)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command73)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command72)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command74)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command75)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command76)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command77)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command78)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command79)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command80)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command81)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command82)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command83)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command84)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command85)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command86)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command87)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command88)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command89)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command90)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command91)
        Me.C1CommandHolder1.Commands.Add(Me.cmdMonikartanValinta)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command93)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command94)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAnturiMoottorilampoJanniteOtsikot)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAnturiImuilmalampoJanniteOtsikot)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAnturi3Janniteotsikot)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAnturi3LampotilaSkaala)
        Me.C1CommandHolder1.Commands.Add(Me.c1V)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopTavoite2)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopTavoite3)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopTavoite4)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopAsetus2)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopAsetus3)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAhtopAsetus4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command95)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command96)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command97)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command98)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command99)
        Me.C1CommandHolder1.Commands.Add(Me.cmdKerroinasetus1)
        Me.C1CommandHolder1.Commands.Add(Me.cmdKerroinasetus2)
        Me.C1CommandHolder1.Commands.Add(Me.cmdKerroinasetus3)
        Me.C1CommandHolder1.Commands.Add(Me.cmdKerroinasetus4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command92)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSytytyskorjaus1)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSytytyskorjaus2)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSytytyskorjaus3)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSytytyskorjaus4)
        Me.C1CommandHolder1.Commands.Add(Me.cmdLambdaTavoite2)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command101)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command102)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command100)
        Me.C1CommandHolder1.Commands.Add(Me.C1cmdSahkokaasuAsetukset)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command103)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command104)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandDatalog)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu7)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandDatalogOpen)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command106)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command107)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command108)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command109)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command110)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command111)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command112)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu8)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command113)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command114)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command105)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command115)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command116)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command117)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command118)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command119)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command120)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command121)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command122)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command123)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command124)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command125)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command126)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command127)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command128)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command129)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command130)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command131)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command132)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command133)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command134)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu9)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command135)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command136)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command138)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command139)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command140)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command137)
        Me.C1CommandHolder1.Commands.Add(Me.C1CmdKnockBasic)
        Me.C1CommandHolder1.Commands.Add(Me.C1CmdKnockThreshold)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command141)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command142)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command143)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command144)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command145)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command146)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command147)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command148)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command149)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command150)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command151)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command152)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command153)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu10)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command154)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command155)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command156)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command157)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command158)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command159)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command160)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command161)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command162)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command163)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command164)
        Me.C1CommandHolder1.Owner = Me
        '
        'c1Command1
        '
        Me.c1Command1.Image = CType(resources.GetObject("c1Command1.Image"), System.Drawing.Image)
        Me.c1Command1.Name = "c1Command1"
        Me.c1Command1.Text = "&Open"
        '
        'c1Command2
        '
        Me.c1Command2.Image = CType(resources.GetObject("c1Command2.Image"), System.Drawing.Image)
        Me.c1Command2.Name = "c1Command2"
        Me.c1Command2.Text = "&Save"
        '
        'C1Command4
        '
        Me.C1Command4.BackColor = System.Drawing.Color.Black
        Me.C1Command4.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLinkCommonSettings, Me.C1CommandLink162, Me.C1CommandLink8, Me.C1CommandLink5, Me.C1CommandLink75, Me.C1CommandLink69, Me.C1CommandLink52, Me.C1CommandLink117, Me.C1CommandLink143, Me.C1CommandLink74})
        Me.C1Command4.DropDown = True
        Me.C1Command4.ForeColor = System.Drawing.Color.Black
        Me.C1Command4.ForeHiColor = System.Drawing.Color.Black
        Me.C1Command4.HideNonRecentLinks = False
        Me.C1Command4.Image = CType(resources.GetObject("C1Command4.Image"), System.Drawing.Image)
        Me.C1Command4.Name = "C1Command4"
        Me.C1Command4.Text = "SÄÄTÖ"
        Me.C1Command4.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1Command4.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLinkCommonSettings
        '
        Me.C1CommandLinkCommonSettings.Command = Me.C1Command34
        '
        'C1Command34
        '
        Me.C1Command34.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink84, Me.C1CommandLinkBasicSettings, Me.C1CommandLink90, Me.C1CommandLink73, Me.C1CommandLink65, Me.C1CommandLink47, Me.C1CommandLink42, Me.C1CommandLink137})
        Me.C1Command34.HideNonRecentLinks = False
        Me.C1Command34.Image = CType(resources.GetObject("C1Command34.Image"), System.Drawing.Image)
        Me.C1Command34.Name = "C1Command34"
        Me.C1Command34.Text = "YLEISET ASETUKSET"
        Me.C1Command34.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink84
        '
        Me.C1CommandLink84.Command = Me.C1Command86
        '
        'C1Command86
        '
        Me.C1Command86.Image = CType(resources.GetObject("C1Command86.Image"), System.Drawing.Image)
        Me.C1Command86.Name = "C1Command86"
        Me.C1Command86.Text = "Tiedonkeruu asetukset"
        '
        'C1CommandLinkBasicSettings
        '
        Me.C1CommandLinkBasicSettings.Command = Me.C1Command35
        Me.C1CommandLinkBasicSettings.SortOrder = 1
        '
        'C1Command35
        '
        Me.C1Command35.Image = CType(resources.GetObject("C1Command35.Image"), System.Drawing.Image)
        Me.C1Command35.Name = "C1Command35"
        Me.C1Command35.Text = "Perus asetukset"
        '
        'C1CommandLink90
        '
        Me.C1CommandLink90.Command = Me.cmdMonikartanValinta
        Me.C1CommandLink90.SortOrder = 2
        '
        'cmdMonikartanValinta
        '
        Me.cmdMonikartanValinta.Image = CType(resources.GetObject("cmdMonikartanValinta.Image"), System.Drawing.Image)
        Me.cmdMonikartanValinta.Name = "cmdMonikartanValinta"
        Me.cmdMonikartanValinta.Text = "Monikartta asetukset"
        '
        'C1CommandLink73
        '
        Me.C1CommandLink73.Command = Me.C1Command71
        Me.C1CommandLink73.SortOrder = 3
        '
        'C1Command71
        '
        Me.C1Command71.Image = CType(resources.GetObject("C1Command71.Image"), System.Drawing.Image)
        Me.C1Command71.Name = "C1Command71"
        Me.C1Command71.Text = "Trigger asetukset"
        '
        'C1CommandLink65
        '
        Me.C1CommandLink65.Command = Me.C1Command61
        Me.C1CommandLink65.SortOrder = 4
        '
        'C1Command61
        '
        Me.C1Command61.Image = CType(resources.GetObject("C1Command61.Image"), System.Drawing.Image)
        Me.C1Command61.Name = "C1Command61"
        Me.C1Command61.Text = "Lähdöt"
        '
        'C1CommandLink47
        '
        Me.C1CommandLink47.Command = Me.C1Command41
        Me.C1CommandLink47.SortOrder = 5
        '
        'C1Command41
        '
        Me.C1Command41.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink77, Me.C1CommandLink39, Me.C1CommandLink91, Me.C1CommandLink93, Me.C1CommandLink94, Me.C1CommandLink95, Me.C1CommandLink49, Me.C1CommandLink51, Me.C1CommandLink96, Me.C1CommandLink92, Me.C1CommandLink48, Me.C1CommandLink50})
        Me.C1Command41.HideNonRecentLinks = False
        Me.C1Command41.Image = CType(resources.GetObject("C1Command41.Image"), System.Drawing.Image)
        Me.C1Command41.Name = "C1Command41"
        Me.C1Command41.Text = "Anturit"
        Me.C1Command41.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink77
        '
        Me.C1CommandLink77.Command = Me.C1Command80
        '
        'C1Command80
        '
        Me.C1Command80.Name = "C1Command80"
        Me.C1Command80.Text = "Järjestys anturin referenssi (59)"
        '
        'C1CommandLink39
        '
        Me.C1CommandLink39.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default]
        Me.C1CommandLink39.Command = Me.C1Command81
        Me.C1CommandLink39.SortOrder = 1
        Me.C1CommandLink39.Text = "Pyörintänopeus anturin referenssi (60)"
        '
        'C1Command81
        '
        Me.C1Command81.Name = "C1Command81"
        Me.C1Command81.Text = "Pyörintänopeus anturin referenssi (60)"
        '
        'C1CommandLink91
        '
        Me.C1CommandLink91.Command = Me.C1Command93
        Me.C1CommandLink91.SortOrder = 2
        '
        'C1Command93
        '
        Me.C1Command93.Name = "C1Command93"
        Me.C1Command93.Text = "-"
        Me.C1Command93.Visible = False
        '
        'C1CommandLink93
        '
        Me.C1CommandLink93.Command = Me.cmdAnturiMoottorilampoJanniteOtsikot
        Me.C1CommandLink93.SortOrder = 3
        '
        'cmdAnturiMoottorilampoJanniteOtsikot
        '
        Me.cmdAnturiMoottorilampoJanniteOtsikot.Name = "cmdAnturiMoottorilampoJanniteOtsikot"
        Me.cmdAnturiMoottorilampoJanniteOtsikot.Text = "Moottorin lämpötilatulon janniteotsikot"
        Me.cmdAnturiMoottorilampoJanniteOtsikot.Visible = False
        '
        'C1CommandLink94
        '
        Me.C1CommandLink94.Command = Me.cmdAnturiImuilmalampoJanniteOtsikot
        Me.C1CommandLink94.SortOrder = 4
        '
        'cmdAnturiImuilmalampoJanniteOtsikot
        '
        Me.cmdAnturiImuilmalampoJanniteOtsikot.Name = "cmdAnturiImuilmalampoJanniteOtsikot"
        Me.cmdAnturiImuilmalampoJanniteOtsikot.Text = "Imuilman lämpötila tulon jänniteotsikot"
        Me.cmdAnturiImuilmalampoJanniteOtsikot.Visible = False
        '
        'C1CommandLink95
        '
        Me.C1CommandLink95.Command = Me.cmdAnturi3Janniteotsikot
        Me.C1CommandLink95.SortOrder = 5
        '
        'cmdAnturi3Janniteotsikot
        '
        Me.cmdAnturi3Janniteotsikot.Name = "cmdAnturi3Janniteotsikot"
        Me.cmdAnturi3Janniteotsikot.Text = "Lämpötila tulo3 (alvatra 44) jänniteotsikot"
        Me.cmdAnturi3Janniteotsikot.Visible = False
        '
        'C1CommandLink49
        '
        Me.C1CommandLink49.Command = Me.C1Command42
        Me.C1CommandLink49.SortOrder = 6
        '
        'C1Command42
        '
        Me.C1Command42.Name = "C1Command42"
        Me.C1Command42.Text = "Moottorin lämpöanturin skaala"
        Me.C1Command42.Visible = False
        '
        'C1CommandLink51
        '
        Me.C1CommandLink51.Command = Me.C1Command44
        Me.C1CommandLink51.SortOrder = 7
        '
        'C1Command44
        '
        Me.C1Command44.Name = "C1Command44"
        Me.C1Command44.Text = "Imuilman lämpöanturin skaala"
        Me.C1Command44.Visible = False
        '
        'C1CommandLink96
        '
        Me.C1CommandLink96.Command = Me.cmdAnturi3LampotilaSkaala
        Me.C1CommandLink96.SortOrder = 8
        '
        'cmdAnturi3LampotilaSkaala
        '
        Me.cmdAnturi3LampotilaSkaala.Name = "cmdAnturi3LampotilaSkaala"
        Me.cmdAnturi3LampotilaSkaala.Text = "Lämpötila anturi3 skaala"
        Me.cmdAnturi3LampotilaSkaala.Visible = False
        '
        'C1CommandLink92
        '
        Me.C1CommandLink92.Command = Me.C1Command94
        Me.C1CommandLink92.SortOrder = 9
        '
        'C1Command94
        '
        Me.C1Command94.Name = "C1Command94"
        Me.C1Command94.Text = "-"
        Me.C1Command94.Visible = False
        '
        'C1CommandLink48
        '
        Me.C1CommandLink48.Command = Me.C1Command45
        Me.C1CommandLink48.SortOrder = 10
        '
        'C1Command45
        '
        Me.C1Command45.Name = "C1Command45"
        Me.C1Command45.Text = "Lambda anturin skaala (0-5V laajakaista), alvatra21"
        '
        'C1CommandLink50
        '
        Me.C1CommandLink50.Command = Me.C1Command43
        Me.C1CommandLink50.SortOrder = 11
        '
        'C1Command43
        '
        Me.C1Command43.Name = "C1Command43"
        Me.C1Command43.Text = "Lambda anturin skaala (0-1V), alvatra22"
        '
        'C1CommandLink42
        '
        Me.C1CommandLink42.Command = Me.C1Command36
        Me.C1CommandLink42.SortOrder = 6
        '
        'C1Command36
        '
        Me.C1Command36.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink46, Me.C1CommandLink45, Me.C1CommandLink44, Me.C1CommandLink66, Me.C1CommandLink67, Me.C1CommandLink43, Me.C1CommandLink136})
        Me.C1Command36.HideNonRecentLinks = False
        Me.C1Command36.Image = CType(resources.GetObject("C1Command36.Image"), System.Drawing.Image)
        Me.C1Command36.Name = "C1Command36"
        Me.C1Command36.Text = "Säätökartastot"
        Me.C1Command36.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink46
        '
        Me.C1CommandLink46.Command = Me.C1Command40
        '
        'C1Command40
        '
        Me.C1Command40.Name = "C1Command40"
        Me.C1Command40.Text = "Kartastojen 26x26 kuormituspisteet (TPS)"
        '
        'C1CommandLink45
        '
        Me.C1CommandLink45.Command = Me.C1Command39
        Me.C1CommandLink45.SortOrder = 1
        '
        'C1Command39
        '
        Me.C1Command39.Name = "C1Command39"
        Me.C1Command39.Text = "Kartastojen 26x26 kuormituspisteet (MAP)"
        '
        'C1CommandLink44
        '
        Me.C1CommandLink44.Command = Me.C1Command38
        Me.C1CommandLink44.SortOrder = 2
        '
        'C1Command38
        '
        Me.C1Command38.Name = "C1Command38"
        Me.C1Command38.Text = "Kartastojen 26x26 kierroslukupisteet"
        '
        'C1CommandLink66
        '
        Me.C1CommandLink66.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default]
        Me.C1CommandLink66.Command = Me.C1Command64
        Me.C1CommandLink66.SortOrder = 3
        Me.C1CommandLink66.Text = "Kartastojen 13x13 kuormituspisteet (TPS)"
        '
        'C1Command64
        '
        Me.C1Command64.Name = "C1Command64"
        Me.C1Command64.Text = "New Command"
        '
        'C1CommandLink67
        '
        Me.C1CommandLink67.Command = Me.C1Command62
        Me.C1CommandLink67.SortOrder = 4
        '
        'C1Command62
        '
        Me.C1Command62.Name = "C1Command62"
        Me.C1Command62.Text = "Kartastojen 13x13 kuormituspisteet (MAP)"
        '
        'C1CommandLink43
        '
        Me.C1CommandLink43.Command = Me.C1Command63
        Me.C1CommandLink43.SortOrder = 5
        '
        'C1Command63
        '
        Me.C1Command63.Name = "C1Command63"
        Me.C1Command63.Text = "Kartastojen 13x13 kierroslukupisteet"
        '
        'C1CommandLink136
        '
        Me.C1CommandLink136.Command = Me.C1Command105
        Me.C1CommandLink136.SortOrder = 6
        '
        'C1Command105
        '
        Me.C1Command105.Name = "C1Command105"
        Me.C1Command105.Text = "S7.6 Tuning map time headers"
        '
        'C1CommandLink137
        '
        Me.C1CommandLink137.Command = Me.C1Command115
        Me.C1CommandLink137.SortOrder = 7
        '
        'C1Command115
        '
        Me.C1Command115.Image = CType(resources.GetObject("C1Command115.Image"), System.Drawing.Image)
        Me.C1Command115.Name = "C1Command115"
        Me.C1Command115.Text = "Tulot"
        '
        'C1CommandLink162
        '
        Me.C1CommandLink162.Command = Me.C1Command137
        Me.C1CommandLink162.SortOrder = 1
        '
        'C1Command137
        '
        Me.C1Command137.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink164, Me.C1CommandLink163})
        Me.C1Command137.HideNonRecentLinks = False
        Me.C1Command137.Name = "C1Command137"
        Me.C1Command137.Text = "NAKUTUS"
        Me.C1Command137.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink164
        '
        Me.C1CommandLink164.Command = Me.C1CmdKnockThreshold
        '
        'C1CmdKnockThreshold
        '
        Me.C1CmdKnockThreshold.Name = "C1CmdKnockThreshold"
        Me.C1CmdKnockThreshold.Text = "Jännitetaso"
        '
        'C1CommandLink163
        '
        Me.C1CommandLink163.Command = Me.C1CmdKnockBasic
        Me.C1CommandLink163.SortOrder = 1
        '
        'C1CmdKnockBasic
        '
        Me.C1CmdKnockBasic.Name = "C1CmdKnockBasic"
        Me.C1CmdKnockBasic.Text = "Perus asetukset"
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.AlwaysRecent = True
        Me.C1CommandLink8.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink8.Command = Me.C1Command6
        Me.C1CommandLink8.SortOrder = 2
        '
        'C1Command6
        '
        Me.C1Command6.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink14, Me.C1CommandLink15, Me.C1CommandLink16, Me.C1CommandLink12, Me.C1CommandLink2, Me.C1CommandLink17, Me.C1CommandLink19, Me.C1CommandLink106, Me.C1CommandLink161})
        Me.C1Command6.HideNonRecentLinks = False
        Me.C1Command6.Image = CType(resources.GetObject("C1Command6.Image"), System.Drawing.Image)
        Me.C1Command6.Name = "C1Command6"
        Me.C1Command6.Text = "SEOS"
        Me.C1Command6.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink14
        '
        Me.C1CommandLink14.Command = Me.C1Command21
        Me.C1CommandLink14.Text = "Seos: Peruskartta"
        '
        'C1Command21
        '
        Me.C1Command21.Image = My.Resources.Resources.injector
        Me.C1Command21.Name = "C1Command21"
        Me.C1Command21.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF
        Me.C1Command21.Text = "Akkujännite korjaus"
        '
        'C1CommandLink15
        '
        Me.C1CommandLink15.Command = Me.C1Command13
        Me.C1CommandLink15.SortOrder = 1
        '
        'C1Command13
        '
        Me.C1Command13.Image = CType(resources.GetObject("C1Command13.Image"), System.Drawing.Image)
        Me.C1Command13.Name = "C1Command13"
        Me.C1Command13.Text = "Seos: Asetukset"
        '
        'C1CommandLink16
        '
        Me.C1CommandLink16.Command = Me.C1Command14
        Me.C1CommandLink16.SortOrder = 2
        Me.C1CommandLink16.Text = "Seos: Ruiskutusaika moottorijarrutuksessa"
        '
        'C1Command14
        '
        Me.C1Command14.Image = CType(resources.GetObject("C1Command14.Image"), System.Drawing.Image)
        Me.C1Command14.Name = "C1Command14"
        Me.C1Command14.Text = "New Command"
        '
        'C1CommandLink12
        '
        Me.C1CommandLink12.Command = Me.C1Command11
        Me.C1CommandLink12.SortOrder = 3
        Me.C1CommandLink12.Text = "Seos: Käynnistys"
        '
        'C1Command11
        '
        Me.C1Command11.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink13, Me.C1CommandLink9, Me.C1CommandLink157})
        Me.C1Command11.HideNonRecentLinks = False
        Me.C1Command11.Image = CType(resources.GetObject("C1Command11.Image"), System.Drawing.Image)
        Me.C1Command11.Name = "C1Command11"
        Me.C1Command11.Text = "New Command"
        Me.C1Command11.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink13
        '
        Me.C1CommandLink13.Command = Me.C1Command18
        '
        'C1Command18
        '
        Me.C1Command18.Name = "C1Command18"
        Me.C1Command18.Text = "Käynnistys lämpötilakerroin"
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.Command = Me.C1Command17
        Me.C1CommandLink9.SortOrder = 1
        '
        'C1Command17
        '
        Me.C1Command17.Name = "C1Command17"
        Me.C1Command17.Text = "Käynnistys ruiskutusaika [us]"
        '
        'C1CommandLink157
        '
        Me.C1CommandLink157.Command = Me.C1Command134
        Me.C1CommandLink157.SortOrder = 2
        Me.C1CommandLink157.Text = "Start Primary Injection map"
        '
        'C1Command134
        '
        Me.C1Command134.Name = "C1Command134"
        Me.C1Command134.Text = "Käynnistys ruisku1"
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.C1Command10
        Me.C1CommandLink2.SortOrder = 4
        Me.C1CommandLink2.Text = "Seos: Korjaus"
        '
        'C1Command10
        '
        Me.C1Command10.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink22, Me.C1CommandLink21, Me.C1CommandLink23, Me.C1CommandLink11, Me.C1CommandLink41, Me.C1CommandLink30, Me.C1CommandLink168})
        Me.C1Command10.HideNonRecentLinks = False
        Me.C1Command10.Image = CType(resources.GetObject("C1Command10.Image"), System.Drawing.Image)
        Me.C1Command10.Name = "C1Command10"
        Me.C1Command10.Text = "New Command"
        Me.C1Command10.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink22
        '
        Me.C1CommandLink22.Command = Me.C1Command20
        '
        'C1Command20
        '
        Me.C1Command20.Name = "C1Command20"
        Me.C1Command20.Text = "Moottorin lämpötilakorjaus"
        '
        'C1CommandLink21
        '
        Me.C1CommandLink21.Command = Me.C1Command19
        Me.C1CommandLink21.SortOrder = 1
        '
        'C1Command19
        '
        Me.C1Command19.Name = "C1Command19"
        Me.C1Command19.Text = "Imuilman lämpötilakorjaus"
        '
        'C1CommandLink23
        '
        Me.C1CommandLink23.Command = Me.C1Command22
        Me.C1CommandLink23.SortOrder = 2
        '
        'C1Command22
        '
        Me.C1Command22.Name = "C1Command22"
        Me.C1Command22.Text = "Korjauskerroin kierrosluvun mukaan"
        '
        'C1CommandLink11
        '
        Me.C1CommandLink11.Command = Me.C1Command79
        Me.C1CommandLink11.SortOrder = 3
        '
        'C1Command79
        '
        Me.C1Command79.Name = "C1Command79"
        Me.C1Command79.Text = "Akkujännite korjaus"
        '
        'C1CommandLink41
        '
        Me.C1CommandLink41.Command = Me.C1Command82
        Me.C1CommandLink41.SortOrder = 4
        '
        'C1Command82
        '
        Me.C1Command82.Name = "C1Command82"
        Me.C1Command82.Text = "Korjauskartta 3D"
        '
        'C1CommandLink30
        '
        Me.C1CommandLink30.Command = Me.C1Command29
        Me.C1CommandLink30.SortOrder = 5
        '
        'C1Command29
        '
        Me.C1Command29.Name = "C1Command29"
        Me.C1Command29.Text = "Sylinterikohtainen korjauskerroin"
        '
        'C1CommandLink168
        '
        Me.C1CommandLink168.Command = Me.C1Command159
        Me.C1CommandLink168.SortOrder = 6
        Me.C1CommandLink168.Text = "F4.6 CylinderTrim3d (cyl vs load)"
        '
        'C1Command159
        '
        Me.C1Command159.Name = "C1Command159"
        Me.C1Command159.Text = "CylinderTrim3d"
        '
        'C1CommandLink17
        '
        Me.C1CommandLink17.Command = Me.C1Command15
        Me.C1CommandLink17.SortOrder = 5
        Me.C1CommandLink17.Text = "Seos: Kiihdytysrikastus"
        '
        'C1Command15
        '
        Me.C1Command15.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink26, Me.C1CommandLink27, Me.C1CommandLink18})
        Me.C1Command15.HideNonRecentLinks = False
        Me.C1Command15.Image = CType(resources.GetObject("C1Command15.Image"), System.Drawing.Image)
        Me.C1Command15.Name = "C1Command15"
        Me.C1Command15.Text = "New Command"
        Me.C1Command15.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink26
        '
        Me.C1CommandLink26.Command = Me.C1Command24
        '
        'C1Command24
        '
        Me.C1Command24.Name = "C1Command24"
        Me.C1Command24.Text = "Kiihdytysrikastus lisäys [%]"
        '
        'C1CommandLink27
        '
        Me.C1CommandLink27.Command = Me.C1Command25
        Me.C1CommandLink27.SortOrder = 1
        '
        'C1Command25
        '
        Me.C1Command25.Name = "C1Command25"
        Me.C1Command25.Text = "Kiihdytysrikastus aika [kierrosta]"
        '
        'C1CommandLink18
        '
        Me.C1CommandLink18.Command = Me.C1Command26
        Me.C1CommandLink18.SortOrder = 2
        Me.C1CommandLink18.Text = "Kiihdytysrikastus: herkkyys [%]"
        '
        'C1Command26
        '
        Me.C1Command26.Name = "C1Command26"
        Me.C1Command26.Text = "New Command"
        '
        'C1CommandLink19
        '
        Me.C1CommandLink19.Command = Me.C1Command16
        Me.C1CommandLink19.SortOrder = 6
        Me.C1CommandLink19.Text = "Seos: Lambda säätö"
        '
        'C1Command16
        '
        Me.C1Command16.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink28, Me.C1CommandLink29, Me.C1CommandLink116, Me.C1CommandLink20})
        Me.C1Command16.HideNonRecentLinks = False
        Me.C1Command16.Image = CType(resources.GetObject("C1Command16.Image"), System.Drawing.Image)
        Me.C1Command16.Name = "C1Command16"
        Me.C1Command16.Text = "New Command"
        Me.C1Command16.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink28
        '
        Me.C1CommandLink28.Command = Me.C1Command27
        '
        'C1Command27
        '
        Me.C1Command27.Name = "C1Command27"
        Me.C1Command27.Text = "Lambda säädön asetukset"
        '
        'C1CommandLink29
        '
        Me.C1CommandLink29.Command = Me.C1Command28
        Me.C1CommandLink29.SortOrder = 1
        Me.C1CommandLink29.Text = "Lambda säädön tavoite [AFR]"
        '
        'C1Command28
        '
        Me.C1Command28.Name = "C1Command28"
        Me.C1Command28.Text = "New Command"
        '
        'C1CommandLink116
        '
        Me.C1CommandLink116.Command = Me.cmdLambdaTavoite2
        Me.C1CommandLink116.SortOrder = 2
        '
        'cmdLambdaTavoite2
        '
        Me.cmdLambdaTavoite2.Name = "cmdLambdaTavoite2"
        Me.cmdLambdaTavoite2.Text = "Lambda säädön tavoite2 [AFR]"
        '
        'C1CommandLink20
        '
        Me.C1CommandLink20.Command = Me.C1Command30
        Me.C1CommandLink20.SortOrder = 3
        Me.C1CommandLink20.Text = "Lambda säädön vahvistus"
        '
        'C1Command30
        '
        Me.C1Command30.Name = "C1Command30"
        Me.C1Command30.Text = "New Command"
        '
        'C1CommandLink106
        '
        Me.C1CommandLink106.Command = Me.C1Command99
        Me.C1CommandLink106.SortOrder = 7
        '
        'C1Command99
        '
        Me.C1Command99.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink107, Me.C1CommandLink108, Me.C1CommandLink109, Me.C1CommandLink110})
        Me.C1Command99.HideNonRecentLinks = False
        Me.C1Command99.Image = My.Resources.Resources.injector
        Me.C1Command99.Name = "C1Command99"
        Me.C1Command99.Text = "Seos: Korjaus monikartta"
        Me.C1Command99.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink107
        '
        Me.C1CommandLink107.Command = Me.cmdKerroinasetus1
        '
        'cmdKerroinasetus1
        '
        Me.cmdKerroinasetus1.Name = "cmdKerroinasetus1"
        Me.cmdKerroinasetus1.Text = "Korjaus kerroin asetus1"
        '
        'C1CommandLink108
        '
        Me.C1CommandLink108.Command = Me.cmdKerroinasetus2
        Me.C1CommandLink108.SortOrder = 1
        '
        'cmdKerroinasetus2
        '
        Me.cmdKerroinasetus2.Name = "cmdKerroinasetus2"
        Me.cmdKerroinasetus2.Text = "Korjaus kerroin asetus2"
        '
        'C1CommandLink109
        '
        Me.C1CommandLink109.Command = Me.cmdKerroinasetus3
        Me.C1CommandLink109.SortOrder = 2
        '
        'cmdKerroinasetus3
        '
        Me.cmdKerroinasetus3.Name = "cmdKerroinasetus3"
        Me.cmdKerroinasetus3.Text = "Korjauskerroin asetus3"
        '
        'C1CommandLink110
        '
        Me.C1CommandLink110.Command = Me.cmdKerroinasetus4
        Me.C1CommandLink110.SortOrder = 3
        '
        'cmdKerroinasetus4
        '
        Me.cmdKerroinasetus4.Name = "cmdKerroinasetus4"
        Me.cmdKerroinasetus4.Text = "Korjauskerroin asetus4"
        '
        'C1CommandLink161
        '
        Me.C1CommandLink161.Command = Me.C1Command136
        Me.C1CommandLink161.SortOrder = 8
        '
        'C1Command136
        '
        Me.C1Command136.Name = "C1Command136"
        Me.C1Command136.Text = "F7: Seoskartta2"
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink5.Command = Me.C1Command7
        Me.C1CommandLink5.SortOrder = 3
        Me.C1CommandLink5.Text = "SYTYTYS"
        '
        'C1Command7
        '
        Me.C1Command7.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink10, Me.C1CommandLink32, Me.C1CommandLink24, Me.C1CommandLink31, Me.C1CommandLink181, Me.C1CommandLink111})
        Me.C1Command7.HideNonRecentLinks = False
        Me.C1Command7.Image = CType(resources.GetObject("C1Command7.Image"), System.Drawing.Image)
        Me.C1Command7.Name = "C1Command7"
        Me.C1Command7.Text = "SYTYTYS"
        Me.C1Command7.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.Command = Me.C1Command8
        '
        'C1Command8
        '
        Me.C1Command8.Image = CType(resources.GetObject("C1Command8.Image"), System.Drawing.Image)
        Me.C1Command8.Name = "C1Command8"
        Me.C1Command8.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftI
        Me.C1Command8.Text = "Sytytys: Peruskartta"
        '
        'C1CommandLink32
        '
        Me.C1CommandLink32.Command = Me.C1Command33
        Me.C1CommandLink32.SortOrder = 1
        '
        'C1Command33
        '
        Me.C1Command33.Image = CType(resources.GetObject("C1Command33.Image"), System.Drawing.Image)
        Me.C1Command33.Name = "C1Command33"
        Me.C1Command33.Text = "Sytytys: Perusasetukset"
        '
        'C1CommandLink24
        '
        Me.C1CommandLink24.Command = Me.C1Command32
        Me.C1CommandLink24.SortOrder = 2
        '
        'C1Command32
        '
        Me.C1Command32.Image = CType(resources.GetObject("C1Command32.Image"), System.Drawing.Image)
        Me.C1Command32.Name = "C1Command32"
        Me.C1Command32.Text = "Sytytys: Ennakko startatessa"
        '
        'C1CommandLink31
        '
        Me.C1CommandLink31.Command = Me.C1Command31
        Me.C1CommandLink31.SortOrder = 3
        '
        'C1Command31
        '
        Me.C1Command31.Image = CType(resources.GetObject("C1Command31.Image"), System.Drawing.Image)
        Me.C1Command31.Name = "C1Command31"
        Me.C1Command31.Text = "Sytytys: Puolan latausaika [us]"
        '
        'C1CommandLink181
        '
        Me.C1CommandLink181.Command = Me.C1Command162
        Me.C1CommandLink181.SortOrder = 4
        '
        'C1Command162
        '
        Me.C1Command162.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink179, Me.C1CommandLink180})
        Me.C1Command162.HideNonRecentLinks = False
        Me.C1Command162.Name = "C1Command162"
        Me.C1Command162.Text = "Sytytys: Korjaus"
        Me.C1Command162.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink179
        '
        Me.C1CommandLink179.Command = Me.C1Command163
        '
        'C1Command163
        '
        Me.C1Command163.Name = "C1Command163"
        Me.C1Command163.Text = "Nakutus sytytyksen myöhästys"
        '
        'C1CommandLink180
        '
        Me.C1CommandLink180.Command = Me.C1Command161
        Me.C1CommandLink180.SortOrder = 1
        '
        'C1Command161
        '
        Me.C1Command161.Name = "C1Command161"
        Me.C1Command161.Text = "Imuilman lämpötilakorjaus"
        '
        'C1CommandLink111
        '
        Me.C1CommandLink111.Command = Me.C1Command92
        Me.C1CommandLink111.SortOrder = 5
        '
        'C1Command92
        '
        Me.C1Command92.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink112, Me.C1CommandLink113, Me.C1CommandLink114, Me.C1CommandLink115})
        Me.C1Command92.HideNonRecentLinks = False
        Me.C1Command92.Image = CType(resources.GetObject("C1Command92.Image"), System.Drawing.Image)
        Me.C1Command92.Name = "C1Command92"
        Me.C1Command92.Text = "Sytytys: Korjaus monikartta"
        Me.C1Command92.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink112
        '
        Me.C1CommandLink112.Command = Me.cmdSytytyskorjaus1
        '
        'cmdSytytyskorjaus1
        '
        Me.cmdSytytyskorjaus1.Name = "cmdSytytyskorjaus1"
        Me.cmdSytytyskorjaus1.Text = "Sytytyksen korjaus asetus1"
        '
        'C1CommandLink113
        '
        Me.C1CommandLink113.Command = Me.cmdSytytyskorjaus2
        Me.C1CommandLink113.SortOrder = 1
        '
        'cmdSytytyskorjaus2
        '
        Me.cmdSytytyskorjaus2.Name = "cmdSytytyskorjaus2"
        Me.cmdSytytyskorjaus2.Text = "Sytytyksen korjaus asetus2"
        '
        'C1CommandLink114
        '
        Me.C1CommandLink114.Command = Me.cmdSytytyskorjaus3
        Me.C1CommandLink114.SortOrder = 2
        '
        'cmdSytytyskorjaus3
        '
        Me.cmdSytytyskorjaus3.Name = "cmdSytytyskorjaus3"
        Me.cmdSytytyskorjaus3.Text = "Sytytyksen korjaus asetus3"
        '
        'C1CommandLink115
        '
        Me.C1CommandLink115.Command = Me.cmdSytytyskorjaus4
        Me.C1CommandLink115.SortOrder = 3
        '
        'cmdSytytyskorjaus4
        '
        Me.cmdSytytyskorjaus4.Name = "cmdSytytyskorjaus4"
        Me.cmdSytytyskorjaus4.Text = "Sytytyksen korjaus asetus4"
        '
        'C1CommandLink75
        '
        Me.C1CommandLink75.Command = Me.C1Command73
        Me.C1CommandLink75.SortOrder = 4
        '
        'C1Command73
        '
        Me.C1Command73.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink40, Me.C1CommandLink76, Me.C1CommandLink141, Me.C1CommandLink165, Me.C1CommandLink166, Me.C1CommandLink175, Me.C1CommandLink169, Me.C1CommandLink167, Me.C1CommandLink176, Me.C1CommandLink173, Me.C1CommandLink174, Me.C1CommandLink88, Me.C1CommandLink85, Me.C1CommandLink89, Me.C1CommandLink87, Me.C1CommandLink86})
        Me.C1Command73.HideNonRecentLinks = False
        Me.C1Command73.Name = "C1Command73"
        Me.C1Command73.Text = "RAJOITTIMET"
        Me.C1Command73.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Silver
        Me.C1Command73.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Silver
        '
        'C1CommandLink40
        '
        Me.C1CommandLink40.Command = Me.C1Command37
        Me.C1CommandLink40.Text = "Rajoittimet-asetukset"
        '
        'C1Command37
        '
        Me.C1Command37.Image = CType(resources.GetObject("C1Command37.Image"), System.Drawing.Image)
        Me.C1Command37.Name = "C1Command37"
        Me.C1Command37.Text = "Rajoittimet"
        '
        'C1CommandLink76
        '
        Me.C1CommandLink76.Command = Me.C1Command72
        Me.C1CommandLink76.SortOrder = 1
        Me.C1CommandLink76.Text = "Lähtörajoitin: sytytyksen myöhästys"
        '
        'C1Command72
        '
        Me.C1Command72.Name = "C1Command72"
        Me.C1Command72.Text = "New Command"
        '
        'C1CommandLink141
        '
        Me.C1CommandLink141.Command = Me.C1Command119
        Me.C1CommandLink141.SortOrder = 2
        '
        'C1Command119
        '
        Me.C1Command119.Name = "C1Command119"
        Me.C1Command119.Text = "Rajoittimet-asetukset2"
        '
        'C1CommandLink165
        '
        Me.C1CommandLink165.Command = Me.C1Command141
        Me.C1CommandLink165.SortOrder = 3
        '
        'C1Command141
        '
        Me.C1Command141.Name = "C1Command141"
        Me.C1Command141.Text = "-"
        '
        'C1CommandLink166
        '
        Me.C1CommandLink166.Command = Me.C1Command153
        Me.C1CommandLink166.SortOrder = 4
        '
        'C1Command153
        '
        Me.C1Command153.Name = "C1Command153"
        Me.C1Command153.Text = "Lähtörajoitin: Hukkaportin asetus"
        Me.C1Command153.Visible = False
        '
        'C1CommandLink175
        '
        Me.C1CommandLink175.Command = Me.C1Command151
        Me.C1CommandLink175.SortOrder = 5
        Me.C1CommandLink175.Text = "Lähtörajoitin:Sytytys 8x8"
        '
        'C1Command151
        '
        Me.C1Command151.Name = "C1Command151"
        Me.C1Command151.Text = "Lähtörajoitin:Sytytyksen myöhästys 8x8"
        Me.C1Command151.Visible = False
        '
        'C1CommandLink169
        '
        Me.C1CommandLink169.Command = Me.C1Command145
        Me.C1CommandLink169.SortOrder = 6
        '
        'C1Command145
        '
        Me.C1Command145.Name = "C1Command145"
        Me.C1Command145.Text = "Lähtörajoitin: Seos korjaus %"
        Me.C1Command145.Visible = False
        '
        'C1CommandLink167
        '
        Me.C1CommandLink167.Command = Me.C1Command143
        Me.C1CommandLink167.SortOrder = 7
        '
        'C1Command143
        '
        Me.C1Command143.Name = "C1Command143"
        Me.C1Command143.Text = "Lähtörajoitin: Katkonta %"
        Me.C1Command143.Visible = False
        '
        'C1CommandLink176
        '
        Me.C1CommandLink176.Command = Me.C1Command152
        Me.C1CommandLink176.SortOrder = 8
        '
        'C1Command152
        '
        Me.C1Command152.Name = "C1Command152"
        Me.C1Command152.Text = "Lähtörajoitin: RPM otsikot x8 _ 2"
        Me.C1Command152.Visible = False
        '
        'C1CommandLink173
        '
        Me.C1CommandLink173.Command = Me.C1Command149
        Me.C1CommandLink173.SortOrder = 9
        '
        'C1Command149
        '
        Me.C1Command149.Name = "C1Command149"
        Me.C1Command149.Text = "Lähtörajoitin: RPM otsikot x8"
        Me.C1Command149.Visible = False
        '
        'C1CommandLink174
        '
        Me.C1CommandLink174.Command = Me.C1Command150
        Me.C1CommandLink174.SortOrder = 10
        '
        'C1Command150
        '
        Me.C1Command150.Name = "C1Command150"
        Me.C1Command150.Text = "Lähtörajoitin: TPS Otsikot x8"
        Me.C1Command150.Visible = False
        '
        'C1CommandLink88
        '
        Me.C1CommandLink88.Command = Me.C1Command90
        Me.C1CommandLink88.SortOrder = 11
        '
        'C1Command90
        '
        Me.C1Command90.Name = "C1Command90"
        Me.C1Command90.Text = "-"
        '
        'C1CommandLink85
        '
        Me.C1CommandLink85.Command = Me.C1Command87
        Me.C1CommandLink85.SortOrder = 12
        '
        'C1Command87
        '
        Me.C1Command87.Name = "C1Command87"
        Me.C1Command87.Text = "Lähtörajoitin: aika otsikot"
        '
        'C1CommandLink89
        '
        Me.C1CommandLink89.Command = Me.C1Command91
        Me.C1CommandLink89.SortOrder = 13
        '
        'C1Command91
        '
        Me.C1Command91.Name = "C1Command91"
        Me.C1Command91.Text = "Lähtörajoitin: sytytyksen myöhästys ajan mukaan"
        '
        'C1CommandLink87
        '
        Me.C1CommandLink87.Command = Me.C1Command89
        Me.C1CommandLink87.SortOrder = 14
        Me.C1CommandLink87.Text = "Lähtörajoitin: ahtopaineen korjaus ajan mukaan"
        '
        'C1Command89
        '
        Me.C1Command89.Name = "C1Command89"
        Me.C1Command89.Text = "Lähtörajoitin ajan mukaan [ahtopaine %]"
        '
        'C1CommandLink86
        '
        Me.C1CommandLink86.Command = Me.C1Command88
        Me.C1CommandLink86.SortOrder = 15
        '
        'C1Command88
        '
        Me.C1Command88.Name = "C1Command88"
        Me.C1Command88.Text = "Lähtörajoitin ajan mukaan [rpm]"
        '
        'C1CommandLink69
        '
        Me.C1CommandLink69.Command = Me.C1Command66
        Me.C1CommandLink69.SortOrder = 5
        '
        'C1Command66
        '
        Me.C1Command66.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink71, Me.C1CommandLink104, Me.C1CommandLink70, Me.C1CommandLink101, Me.C1CommandLink102, Me.C1CommandLink103, Me.C1CommandLink105, Me.C1CommandLink72, Me.C1CommandLink98, Me.C1CommandLink99, Me.C1CommandLink100, Me.C1CommandLink97, Me.C1CommandLink151, Me.C1CommandLink152, Me.C1CommandLink153, Me.C1CommandLink154, Me.C1CommandLink150, Me.C1CommandLink82, Me.C1CommandLink81})
        Me.C1Command66.HideNonRecentLinks = False
        Me.C1Command66.Image = CType(resources.GetObject("C1Command66.Image"), System.Drawing.Image)
        Me.C1Command66.Name = "C1Command66"
        Me.C1Command66.Text = "AHTOPAINEEN SÄÄTÖ"
        Me.C1Command66.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink71
        '
        Me.C1CommandLink71.Command = Me.C1Command69
        '
        'C1Command69
        '
        Me.C1Command69.Image = CType(resources.GetObject("C1Command69.Image"), System.Drawing.Image)
        Me.C1Command69.Name = "C1Command69"
        Me.C1Command69.Text = "Ahtopainesäädön asetukset"
        '
        'C1CommandLink104
        '
        Me.C1CommandLink104.Command = Me.C1Command95
        Me.C1CommandLink104.SortOrder = 1
        '
        'C1Command95
        '
        Me.C1Command95.Name = "C1Command95"
        Me.C1Command95.Text = "-"
        '
        'C1CommandLink70
        '
        Me.C1CommandLink70.Command = Me.C1Command67
        Me.C1CommandLink70.SortOrder = 2
        Me.C1CommandLink70.Text = "Ahtopainesäädön oletus pulssisuhde [%]"
        '
        'C1Command67
        '
        Me.C1Command67.Image = CType(resources.GetObject("C1Command67.Image"), System.Drawing.Image)
        Me.C1Command67.Name = "C1Command67"
        Me.C1Command67.Text = "Ahtopainesäädön oletus pulssisuhde [%]"
        '
        'C1CommandLink101
        '
        Me.C1CommandLink101.Command = Me.cmdAhtopAsetus2
        Me.C1CommandLink101.SortOrder = 3
        '
        'cmdAhtopAsetus2
        '
        Me.cmdAhtopAsetus2.Image = My.Resources.Resources.turbo
        Me.cmdAhtopAsetus2.Name = "cmdAhtopAsetus2"
        Me.cmdAhtopAsetus2.Text = "Ahtopainesäädön oletus pulssisuhde [%], asetus2"
        '
        'C1CommandLink102
        '
        Me.C1CommandLink102.Command = Me.cmdAhtopAsetus3
        Me.C1CommandLink102.SortOrder = 4
        '
        'cmdAhtopAsetus3
        '
        Me.cmdAhtopAsetus3.Image = My.Resources.Resources.turbo
        Me.cmdAhtopAsetus3.Name = "cmdAhtopAsetus3"
        Me.cmdAhtopAsetus3.Text = "Ahtopainesäädön oletus pulssisuhde [%], asetus3"
        '
        'C1CommandLink103
        '
        Me.C1CommandLink103.Command = Me.cmdAhtopAsetus4
        Me.C1CommandLink103.SortOrder = 5
        '
        'cmdAhtopAsetus4
        '
        Me.cmdAhtopAsetus4.Image = My.Resources.Resources.turbo
        Me.cmdAhtopAsetus4.Name = "cmdAhtopAsetus4"
        Me.cmdAhtopAsetus4.Text = "Ahtopainesäädön oletus pulssisuhde [%], asetus4"
        '
        'C1CommandLink105
        '
        Me.C1CommandLink105.Command = Me.C1Command96
        Me.C1CommandLink105.SortOrder = 6
        '
        'C1Command96
        '
        Me.C1Command96.Name = "C1Command96"
        Me.C1Command96.Text = "-"
        '
        'C1CommandLink72
        '
        Me.C1CommandLink72.Command = Me.C1Command70
        Me.C1CommandLink72.SortOrder = 7
        '
        'C1Command70
        '
        Me.C1Command70.Image = CType(resources.GetObject("C1Command70.Image"), System.Drawing.Image)
        Me.C1Command70.Name = "C1Command70"
        Me.C1Command70.Text = "Ahtopainesäädön tavoite (bar)"
        '
        'C1CommandLink98
        '
        Me.C1CommandLink98.Command = Me.cmdAhtopTavoite2
        Me.C1CommandLink98.SortOrder = 8
        '
        'cmdAhtopTavoite2
        '
        Me.cmdAhtopTavoite2.Image = My.Resources.Resources.turbo
        Me.cmdAhtopTavoite2.Name = "cmdAhtopTavoite2"
        Me.cmdAhtopTavoite2.Text = "Ahtopainesäädön tavoite (bar), asetus2"
        '
        'C1CommandLink99
        '
        Me.C1CommandLink99.Command = Me.cmdAhtopTavoite3
        Me.C1CommandLink99.SortOrder = 9
        '
        'cmdAhtopTavoite3
        '
        Me.cmdAhtopTavoite3.Image = My.Resources.Resources.turbo
        Me.cmdAhtopTavoite3.Name = "cmdAhtopTavoite3"
        Me.cmdAhtopTavoite3.Text = "Ahtopainesäädön tavoite (bar), asetus3"
        '
        'C1CommandLink100
        '
        Me.C1CommandLink100.Command = Me.cmdAhtopTavoite4
        Me.C1CommandLink100.SortOrder = 10
        '
        'cmdAhtopTavoite4
        '
        Me.cmdAhtopTavoite4.Image = My.Resources.Resources.turbo
        Me.cmdAhtopTavoite4.Name = "cmdAhtopTavoite4"
        Me.cmdAhtopTavoite4.Text = "Ahtopainesäädön tavoite (bar), asetus4"
        '
        'C1CommandLink97
        '
        Me.C1CommandLink97.Command = Me.c1V
        Me.C1CommandLink97.SortOrder = 11
        '
        'c1V
        '
        Me.c1V.Name = "c1V"
        Me.c1V.Text = "-"
        '
        'C1CommandLink151
        '
        Me.C1CommandLink151.Command = Me.C1Command128
        Me.C1CommandLink151.SortOrder = 12
        '
        'C1Command128
        '
        Me.C1Command128.Image = My.Resources.Resources.turbo
        Me.C1Command128.Name = "C1Command128"
        Me.C1Command128.Text = "Ahtopaineensäätö vastapaine [%], asetus1"
        '
        'C1CommandLink152
        '
        Me.C1CommandLink152.Command = Me.C1Command129
        Me.C1CommandLink152.SortOrder = 13
        '
        'C1Command129
        '
        Me.C1Command129.Image = My.Resources.Resources.turbo
        Me.C1Command129.Name = "C1Command129"
        Me.C1Command129.Text = "Ahtopaineensäätö vastapaine [%], asetus2"
        '
        'C1CommandLink153
        '
        Me.C1CommandLink153.Command = Me.C1Command130
        Me.C1CommandLink153.SortOrder = 14
        '
        'C1Command130
        '
        Me.C1Command130.Image = My.Resources.Resources.turbo
        Me.C1Command130.Name = "C1Command130"
        Me.C1Command130.Text = "Ahtopaineensäätö vastapaine [%], asetus3"
        '
        'C1CommandLink154
        '
        Me.C1CommandLink154.Command = Me.C1Command131
        Me.C1CommandLink154.SortOrder = 15
        '
        'C1Command131
        '
        Me.C1Command131.Image = My.Resources.Resources.turbo
        Me.C1Command131.Name = "C1Command131"
        Me.C1Command131.Text = "Ahtopaineensäätö vastapaine [%], asetus4"
        '
        'C1CommandLink150
        '
        Me.C1CommandLink150.Command = Me.C1Command127
        Me.C1CommandLink150.SortOrder = 16
        '
        'C1Command127
        '
        Me.C1Command127.Name = "C1Command127"
        Me.C1Command127.Text = "-"
        '
        'C1CommandLink82
        '
        Me.C1CommandLink82.Command = Me.C1Command84
        Me.C1CommandLink82.SortOrder = 17
        '
        'C1Command84
        '
        Me.C1Command84.Image = My.Resources.Resources.turbo
        Me.C1Command84.Name = "C1Command84"
        Me.C1Command84.Text = "Ahtopaine säädön vahvistus laskeva"
        '
        'C1CommandLink81
        '
        Me.C1CommandLink81.Command = Me.C1Command83
        Me.C1CommandLink81.SortOrder = 18
        '
        'C1Command83
        '
        Me.C1Command83.Image = My.Resources.Resources.turbo
        Me.C1Command83.Name = "C1Command83"
        Me.C1Command83.Text = "Ahtopaine säädön vahvistus nostava"
        '
        'C1CommandLink52
        '
        Me.C1CommandLink52.Command = Me.C1Command46
        Me.C1CommandLink52.SortOrder = 6
        '
        'C1Command46
        '
        Me.C1Command46.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink54, Me.C1CommandLink68, Me.C1CommandLink83, Me.C1CommandLink53, Me.C1CommandLink182})
        Me.C1Command46.HideNonRecentLinks = False
        Me.C1Command46.Name = "C1Command46"
        Me.C1Command46.Text = "JOUTOKÄYNNIN SÄÄTÖ"
        Me.C1Command46.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink54
        '
        Me.C1CommandLink54.Command = Me.C1Command47
        '
        'C1Command47
        '
        Me.C1Command47.Name = "C1Command47"
        Me.C1Command47.Text = "Lisäilmaventtiilin asetukset"
        '
        'C1CommandLink68
        '
        Me.C1CommandLink68.Command = Me.C1Command68
        Me.C1CommandLink68.SortOrder = 1
        '
        'C1Command68
        '
        Me.C1Command68.Name = "C1Command68"
        Me.C1Command68.Text = "Joutokäynnin säätö kierrosluku asetus"
        '
        'C1CommandLink83
        '
        Me.C1CommandLink83.Command = Me.C1Command85
        Me.C1CommandLink83.SortOrder = 2
        '
        'C1Command85
        '
        Me.C1Command85.Name = "C1Command85"
        Me.C1Command85.Text = "Lisäilmaventtiilin pulssisuhteen korjaus vs rpm [%]"
        '
        'C1CommandLink53
        '
        Me.C1CommandLink53.Command = Me.C1Command48
        Me.C1CommandLink53.SortOrder = 3
        '
        'C1Command48
        '
        Me.C1Command48.Name = "C1Command48"
        Me.C1Command48.Text = "Lisäilmaventtiilin pulssisuhde [%]"
        '
        'C1CommandLink117
        '
        Me.C1CommandLink117.Command = Me.C1Command100
        Me.C1CommandLink117.SortOrder = 7
        '
        'C1Command100
        '
        Me.C1Command100.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink122, Me.C1CommandLink120, Me.C1CommandLink118})
        Me.C1Command100.HideNonRecentLinks = False
        Me.C1Command100.Name = "C1Command100"
        Me.C1Command100.Text = "SÄHKÖKAASU"
        Me.C1Command100.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink122
        '
        Me.C1CommandLink122.Command = Me.C1Command104
        '
        'C1Command104
        '
        Me.C1Command104.Name = "C1Command104"
        Me.C1Command104.Text = "Sähkökaasu X pisteet"
        '
        'C1CommandLink120
        '
        Me.C1CommandLink120.Command = Me.C1cmdSahkokaasuAsetukset
        Me.C1CommandLink120.SortOrder = 1
        '
        'C1cmdSahkokaasuAsetukset
        '
        Me.C1cmdSahkokaasuAsetukset.Name = "C1cmdSahkokaasuAsetukset"
        Me.C1cmdSahkokaasuAsetukset.Text = "Sähkökaasu asetukset"
        '
        'C1CommandLink118
        '
        Me.C1CommandLink118.Command = Me.C1Command103
        Me.C1CommandLink118.SortOrder = 2
        '
        'C1Command103
        '
        Me.C1Command103.Name = "C1Command103"
        Me.C1Command103.Text = "Sähkökaasu tavoite"
        '
        'C1CommandLink143
        '
        Me.C1CommandLink143.Command = Me.C1Command120
        Me.C1CommandLink143.SortOrder = 8
        '
        'C1Command120
        '
        Me.C1Command120.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink145, Me.C1CommandLink144, Me.C1CommandLink146, Me.C1CommandLink147, Me.C1CommandLink149, Me.C1CommandLink148})
        Me.C1Command120.HideNonRecentLinks = False
        Me.C1Command120.Name = "C1Command120"
        Me.C1Command120.Text = "NOKKA-AKSELIN SÄÄTÖ (VVTi,VANOS, I-VTEC)"
        Me.C1Command120.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink145
        '
        Me.C1CommandLink145.Command = Me.C1Command121
        '
        'C1Command121
        '
        Me.C1Command121.Name = "C1Command121"
        Me.C1Command121.Text = "Asetukset: Nokka-akseli1"
        '
        'C1CommandLink144
        '
        Me.C1CommandLink144.Command = Me.C1Command122
        Me.C1CommandLink144.SortOrder = 1
        '
        'C1Command122
        '
        Me.C1Command122.Name = "C1Command122"
        Me.C1Command122.Text = "Asetukset: Nokka-akseli2"
        '
        'C1CommandLink146
        '
        Me.C1CommandLink146.Command = Me.C1Command123
        Me.C1CommandLink146.SortOrder = 2
        '
        'C1Command123
        '
        Me.C1Command123.Name = "C1Command123"
        Me.C1Command123.Text = "-"
        '
        'C1CommandLink147
        '
        Me.C1CommandLink147.Command = Me.C1Command124
        Me.C1CommandLink147.SortOrder = 3
        '
        'C1Command124
        '
        Me.C1Command124.Name = "C1Command124"
        Me.C1Command124.Text = "Nokka-akseli1 asetusarvo"
        '
        'C1CommandLink149
        '
        Me.C1CommandLink149.Command = Me.C1Command126
        Me.C1CommandLink149.SortOrder = 4
        '
        'C1Command126
        '
        Me.C1Command126.Name = "C1Command126"
        Me.C1Command126.Text = "Nokka-akseli1 säädön vahvistus"
        '
        'C1CommandLink148
        '
        Me.C1CommandLink148.Command = Me.C1Command125
        Me.C1CommandLink148.SortOrder = 5
        '
        'C1Command125
        '
        Me.C1Command125.Name = "C1Command125"
        Me.C1Command125.Text = "Nokka-akseli2 asetusarvo"
        '
        'C1CommandLink74
        '
        Me.C1CommandLink74.Command = Me.C1Command74
        Me.C1CommandLink74.SortOrder = 9
        Me.C1CommandLink74.Text = "ANTILAG SYSTEM"
        '
        'C1Command74
        '
        Me.C1Command74.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink78, Me.C1CommandLink79, Me.C1CommandLink80})
        Me.C1Command74.HideNonRecentLinks = False
        Me.C1Command74.Name = "C1Command74"
        Me.C1Command74.Text = "PAUKKU JÄRJESTELMÄ"
        Me.C1Command74.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink78
        '
        Me.C1CommandLink78.Command = Me.C1Command75
        Me.C1CommandLink78.Text = "Antilag System: asetukset"
        '
        'C1Command75
        '
        Me.C1Command75.Name = "C1Command75"
        Me.C1Command75.Text = "Paukku: asetukset"
        '
        'C1CommandLink79
        '
        Me.C1CommandLink79.Command = Me.C1Command76
        Me.C1CommandLink79.SortOrder = 1
        Me.C1CommandLink79.Text = "Antilag System: Sytytyksen myöhästys"
        '
        'C1Command76
        '
        Me.C1Command76.Name = "C1Command76"
        Me.C1Command76.Text = "Paukku: Sytytyksen myöhästys"
        '
        'C1CommandLink80
        '
        Me.C1CommandLink80.Command = Me.C1Command77
        Me.C1CommandLink80.SortOrder = 2
        Me.C1CommandLink80.Text = "Antilag System: Ruiskutuksen katkaisu (%)"
        '
        'C1Command77
        '
        Me.C1Command77.Name = "C1Command77"
        Me.C1Command77.Text = "Paukku: Ruiskutuksen katkaisu (%)"
        '
        'C1Command3
        '
        Me.C1Command3.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6, Me.C1CommandLink4})
        Me.C1Command3.HideNonRecentLinks = False
        Me.C1Command3.Name = "C1Command3"
        Me.C1Command3.Text = "New Command"
        Me.C1Command3.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Command = Me.C1Command5
        '
        'C1Command5
        '
        Me.C1Command5.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink7})
        Me.C1Command5.HideNonRecentLinks = False
        Me.C1Command5.Name = "C1Command5"
        Me.C1Command5.Text = "Seos"
        Me.C1Command5.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Text = "New Command"
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.Command = Me.C1Command4
        Me.C1CommandLink4.SortOrder = 1
        Me.C1CommandLink4.Text = "Sytytys"
        '
        'C1Command9
        '
        Me.C1Command9.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1})
        Me.C1Command9.HideNonRecentLinks = False
        Me.C1Command9.Name = "C1Command9"
        Me.C1Command9.Text = "peruskartta"
        Me.C1Command9.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.Text = "New Command"
        '
        'C1Command12
        '
        Me.C1Command12.Image = CType(resources.GetObject("C1Command12.Image"), System.Drawing.Image)
        Me.C1Command12.Name = "C1Command12"
        Me.C1Command12.Text = "New Command"
        '
        'C1Command23
        '
        Me.C1Command23.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink25})
        Me.C1Command23.HideNonRecentLinks = False
        Me.C1Command23.Name = "C1Command23"
        Me.C1Command23.Text = "New Command"
        Me.C1Command23.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink25
        '
        Me.C1CommandLink25.Text = "New Command"
        '
        'C1CommandMenu1
        '
        Me.C1CommandMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink34})
        Me.C1CommandMenu1.HideNonRecentLinks = False
        Me.C1CommandMenu1.Name = "C1CommandMenu1"
        Me.C1CommandMenu1.Text = "New Command"
        Me.C1CommandMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink34
        '
        Me.C1CommandLink34.Text = "New Command"
        '
        'C1CommandMenu2
        '
        Me.C1CommandMenu2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink36})
        Me.C1CommandMenu2.HideNonRecentLinks = False
        Me.C1CommandMenu2.Name = "C1CommandMenu2"
        Me.C1CommandMenu2.Text = "New Command"
        Me.C1CommandMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink36
        '
        Me.C1CommandLink36.Text = "New Command"
        '
        'C1CommandMenu3
        '
        Me.C1CommandMenu3.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink38})
        Me.C1CommandMenu3.HideNonRecentLinks = False
        Me.C1CommandMenu3.Name = "C1CommandMenu3"
        Me.C1CommandMenu3.Text = "New Command"
        Me.C1CommandMenu3.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink38
        '
        Me.C1CommandLink38.Text = "New Command"
        '
        'C1Command49
        '
        Me.C1Command49.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink56})
        Me.C1Command49.HideNonRecentLinks = False
        Me.C1Command49.Name = "C1Command49"
        Me.C1Command49.Text = "New Command"
        Me.C1Command49.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink56
        '
        Me.C1CommandLink56.Text = "New Command"
        '
        'C1Command50
        '
        Me.C1Command50.Image = CType(resources.GetObject("C1Command50.Image"), System.Drawing.Image)
        Me.C1Command50.Name = "C1Command50"
        Me.C1Command50.Text = "Avaa säätötiedosto"
        '
        'C1Command58
        '
        Me.C1Command58.Image = CType(resources.GetObject("C1Command58.Image"), System.Drawing.Image)
        Me.C1Command58.Name = "C1Command58"
        Me.C1Command58.Text = "Tallenna säätötiedosto"
        '
        'C1CommandMenu4
        '
        Me.C1CommandMenu4.BackColor = System.Drawing.Color.Black
        Me.C1CommandMenu4.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink37, Me.C1CommandLink62, Me.C1CommandLink57, Me.C1CommandLink61, Me.C1CommandLink60, Me.C1CommandLink35})
        Me.C1CommandMenu4.HideNonRecentLinks = False
        Me.C1CommandMenu4.Name = "C1CommandMenu4"
        Me.C1CommandMenu4.Text = "&TIEDOSTO"
        Me.C1CommandMenu4.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandMenu4.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink37
        '
        Me.C1CommandLink37.Command = Me.C1Command50
        '
        'C1CommandLink62
        '
        Me.C1CommandLink62.Command = Me.C1Command58
        Me.C1CommandLink62.SortOrder = 1
        '
        'C1CommandLink57
        '
        Me.C1CommandLink57.Command = Me.C1Command52
        Me.C1CommandLink57.SortOrder = 2
        '
        'C1Command52
        '
        Me.C1Command52.Name = "C1Command52"
        Me.C1Command52.Text = "-"
        '
        'C1CommandLink61
        '
        Me.C1CommandLink61.Command = Me.C1Command57
        Me.C1CommandLink61.SortOrder = 3
        '
        'C1Command57
        '
        Me.C1Command57.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink139, Me.C1CommandLink58})
        Me.C1Command57.HideNonRecentLinks = False
        Me.C1Command57.Name = "C1Command57"
        Me.C1Command57.Text = "Asetukset"
        Me.C1Command57.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink139
        '
        Me.C1CommandLink139.Command = Me.C1Command117
        '
        'C1Command117
        '
        Me.C1Command117.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink138, Me.C1CommandLink140})
        Me.C1Command117.HideNonRecentLinks = False
        Me.C1Command117.Name = "C1Command117"
        Me.C1Command117.Text = "Kieli"
        Me.C1Command117.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink138
        '
        Me.C1CommandLink138.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink138.Command = Me.C1Command116
        '
        'C1Command116
        '
        Me.C1Command116.Icon = CType(resources.GetObject("C1Command116.Icon"), System.Drawing.Icon)
        Me.C1Command116.Name = "C1Command116"
        Me.C1Command116.Text = "Suomi"
        '
        'C1CommandLink140
        '
        Me.C1CommandLink140.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink140.Command = Me.C1Command118
        Me.C1CommandLink140.SortOrder = 1
        '
        'C1Command118
        '
        Me.C1Command118.Checked = True
        Me.C1Command118.Icon = CType(resources.GetObject("C1Command118.Icon"), System.Drawing.Icon)
        Me.C1Command118.Name = "C1Command118"
        Me.C1Command118.Text = "English"
        '
        'C1CommandLink58
        '
        Me.C1CommandLink58.Command = Me.C1Command53
        Me.C1CommandLink58.SortOrder = 1
        '
        'C1Command53
        '
        Me.C1Command53.Name = "C1Command53"
        Me.C1Command53.Text = "Sarjaportti"
        '
        'C1CommandLink60
        '
        Me.C1CommandLink60.Command = Me.C1Command56
        Me.C1CommandLink60.SortOrder = 4
        '
        'C1Command56
        '
        Me.C1Command56.Name = "C1Command56"
        Me.C1Command56.Text = "-"
        '
        'C1CommandLink35
        '
        Me.C1CommandLink35.Command = Me.C1Command55
        Me.C1CommandLink35.SortOrder = 5
        '
        'C1Command55
        '
        Me.C1Command55.Name = "C1Command55"
        Me.C1Command55.Text = "Sulje"
        '
        'C1Command51
        '
        Me.C1Command51.Name = "C1Command51"
        Me.C1Command51.Text = "Muunna vanha säätötiedosto (.map)"
        '
        'C1Command54
        '
        Me.C1Command54.Icon = CType(resources.GetObject("C1Command54.Icon"), System.Drawing.Icon)
        Me.C1Command54.Name = "C1Command54"
        Me.C1Command54.Text = "Muunna vanha säätötiedosto (.map)"
        '
        'C1CommandMenu5
        '
        Me.C1CommandMenu5.BackColor = System.Drawing.Color.Black
        Me.C1CommandMenu5.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink64, Me.C1CommandLink155, Me.C1CommandLink63})
        Me.C1CommandMenu5.HideNonRecentLinks = False
        Me.C1CommandMenu5.Image = CType(resources.GetObject("C1CommandMenu5.Image"), System.Drawing.Image)
        Me.C1CommandMenu5.Name = "C1CommandMenu5"
        Me.C1CommandMenu5.Text = "PÄIVITYS"
        Me.C1CommandMenu5.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandMenu5.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink64
        '
        Me.C1CommandLink64.Command = Me.C1Command59
        '
        'C1Command59
        '
        Me.C1Command59.Icon = CType(resources.GetObject("C1Command59.Icon"), System.Drawing.Icon)
        Me.C1Command59.Name = "C1Command59"
        Me.C1Command59.Text = "Säätöohjelman päivitys"
        '
        'C1CommandLink155
        '
        Me.C1CommandLink155.Command = Me.C1Command132
        Me.C1CommandLink155.SortOrder = 1
        '
        'C1Command132
        '
        Me.C1Command132.Name = "C1Command132"
        Me.C1Command132.Text = "-"
        '
        'C1CommandLink63
        '
        Me.C1CommandLink63.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink63.Command = Me.C1Command60
        Me.C1CommandLink63.SortOrder = 2
        '
        'C1Command60
        '
        Me.C1Command60.Icon = CType(resources.GetObject("C1Command60.Icon"), System.Drawing.Icon)
        Me.C1Command60.Name = "C1Command60"
        Me.C1Command60.Text = "Ohjainyksikön päivitys (firmware)"
        '
        'C1Command65
        '
        Me.C1Command65.Name = "C1Command65"
        Me.C1Command65.Text = "AHTOPAINEEN SÄÄTÖ"
        '
        'C1Command78
        '
        Me.C1Command78.Name = "C1Command78"
        Me.C1Command78.Text = "Sytytyksen katkaisu vaihdettaessa"
        '
        'C1Command97
        '
        Me.C1Command97.Name = "C1Command97"
        Me.C1Command97.Text = "Seos: Korjaus monikartta"
        '
        'C1Command98
        '
        Me.C1Command98.Name = "C1Command98"
        Me.C1Command98.Text = "New Command"
        '
        'C1Command101
        '
        Me.C1Command101.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink119})
        Me.C1Command101.HideNonRecentLinks = False
        Me.C1Command101.Name = "C1Command101"
        Me.C1Command101.Text = "New Command"
        Me.C1Command101.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink119
        '
        Me.C1CommandLink119.Text = "New Command"
        '
        'C1Command102
        '
        Me.C1Command102.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink121})
        Me.C1Command102.HideNonRecentLinks = False
        Me.C1Command102.Name = "C1Command102"
        Me.C1Command102.Text = "New Command"
        Me.C1Command102.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink121
        '
        Me.C1CommandLink121.Text = "New Command"
        '
        'C1CommandDatalog
        '
        Me.C1CommandDatalog.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink130, Me.C1CommandLink129})
        Me.C1CommandDatalog.ForeColor = System.Drawing.Color.Black
        Me.C1CommandDatalog.HideNonRecentLinks = False
        Me.C1CommandDatalog.Name = "C1CommandDatalog"
        Me.C1CommandDatalog.Text = "TIEDONKERUU"
        Me.C1CommandDatalog.Visible = False
        Me.C1CommandDatalog.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandDatalog.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink130
        '
        Me.C1CommandLink130.Command = Me.C1Command109
        '
        'C1Command109
        '
        Me.C1Command109.Name = "C1Command109"
        Me.C1Command109.Text = "-"
        '
        'C1CommandLink129
        '
        Me.C1CommandLink129.Command = Me.C1Command108
        Me.C1CommandLink129.SortOrder = 1
        '
        'C1Command108
        '
        Me.C1Command108.Name = "C1Command108"
        Me.C1Command108.Text = "-"
        '
        'C1CommandMenu7
        '
        Me.C1CommandMenu7.BackColor = System.Drawing.Color.Black
        Me.C1CommandMenu7.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink132, Me.C1CommandLink131})
        Me.C1CommandMenu7.ForeColor = System.Drawing.Color.Black
        Me.C1CommandMenu7.HideNonRecentLinks = False
        Me.C1CommandMenu7.Icon = CType(resources.GetObject("C1CommandMenu7.Icon"), System.Drawing.Icon)
        Me.C1CommandMenu7.Name = "C1CommandMenu7"
        Me.C1CommandMenu7.Text = "TIEDONSIIRTO"
        Me.C1CommandMenu7.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandMenu7.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink132
        '
        Me.C1CommandLink132.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink132.Command = Me.C1Command111
        '
        'C1Command111
        '
        Me.C1Command111.Icon = CType(resources.GetObject("C1Command111.Icon"), System.Drawing.Icon)
        Me.C1Command111.Name = "C1Command111"
        Me.C1Command111.Text = "LUE KAIKKI ARVOT ECUSTA"
        '
        'C1CommandLink131
        '
        Me.C1CommandLink131.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink131.Command = Me.C1Command110
        Me.C1CommandLink131.SortOrder = 1
        '
        'C1Command110
        '
        Me.C1Command110.Icon = CType(resources.GetObject("C1Command110.Icon"), System.Drawing.Icon)
        Me.C1Command110.Name = "C1Command110"
        Me.C1Command110.Text = "LÄHETÄ KAIKKI ARVOT ECUUN"
        '
        'C1CommandDatalogOpen
        '
        Me.C1CommandDatalogOpen.Icon = CType(resources.GetObject("C1CommandDatalogOpen.Icon"), System.Drawing.Icon)
        Me.C1CommandDatalogOpen.Name = "C1CommandDatalogOpen"
        Me.C1CommandDatalogOpen.Text = "AVAA TIEDONKERUU"
        '
        'C1Command106
        '
        Me.C1Command106.Icon = CType(resources.GetObject("C1Command106.Icon"), System.Drawing.Icon)
        Me.C1Command106.Name = "C1Command106"
        Me.C1Command106.Text = "LUETIEDONKERUU"
        '
        'C1Command107
        '
        Me.C1Command107.Icon = CType(resources.GetObject("C1Command107.Icon"), System.Drawing.Icon)
        Me.C1Command107.Name = "C1Command107"
        Me.C1Command107.Text = "LUE PYSYVÄ TIEDONKERUU"
        '
        'C1Command112
        '
        Me.C1Command112.Name = "C1Command112"
        Me.C1Command112.Text = "NOLLAA TIEDONKERUULASKURI"
        '
        'C1CommandMenu8
        '
        Me.C1CommandMenu8.BackColor = System.Drawing.Color.Black
        Me.C1CommandMenu8.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink135, Me.C1CommandLink134})
        Me.C1CommandMenu8.ForeColor = System.Drawing.Color.Black
        Me.C1CommandMenu8.HideNonRecentLinks = False
        Me.C1CommandMenu8.Image = CType(resources.GetObject("C1CommandMenu8.Image"), System.Drawing.Image)
        Me.C1CommandMenu8.Name = "C1CommandMenu8"
        Me.C1CommandMenu8.Text = "NÄYTÄ"
        Me.C1CommandMenu8.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandMenu8.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink135
        '
        Me.C1CommandLink135.Command = Me.C1Command114
        '
        'C1Command114
        '
        Me.C1Command114.Checked = True
        Me.C1Command114.Image = My.Resources.Resources.settings
        Me.C1Command114.Name = "C1Command114"
        Me.C1Command114.Text = "ANALOGIA NÄYTTÖ"
        '
        'C1CommandLink134
        '
        Me.C1CommandLink134.Command = Me.C1Command113
        Me.C1CommandLink134.SortOrder = 1
        '
        'C1Command113
        '
        Me.C1Command113.Icon = CType(resources.GetObject("C1Command113.Icon"), System.Drawing.Icon)
        Me.C1Command113.Name = "C1Command113"
        Me.C1Command113.Text = "MITTARISTO"
        '
        'C1CommandMenu6
        '
        Me.C1CommandMenu6.BackColor = System.Drawing.Color.Black
        Me.C1CommandMenu6.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink124, Me.C1CommandLink156, Me.C1CommandLink128, Me.C1CommandLink127, Me.C1CommandLink126})
        Me.C1CommandMenu6.ForeColor = System.Drawing.Color.Black
        Me.C1CommandMenu6.HideNonRecentLinks = False
        Me.C1CommandMenu6.Icon = CType(resources.GetObject("C1CommandMenu6.Icon"), System.Drawing.Icon)
        Me.C1CommandMenu6.Name = "C1CommandMenu6"
        Me.C1CommandMenu6.Text = "TIEDONKERUU"
        Me.C1CommandMenu6.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1CommandMenu6.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink124
        '
        Me.C1CommandLink124.Command = Me.C1CommandDatalogOpen
        '
        'C1CommandLink156
        '
        Me.C1CommandLink156.Command = Me.C1Command133
        Me.C1CommandLink156.SortOrder = 1
        '
        'C1Command133
        '
        Me.C1Command133.Name = "C1Command133"
        Me.C1Command133.Text = "-"
        '
        'C1CommandLink128
        '
        Me.C1CommandLink128.Command = Me.C1Command107
        Me.C1CommandLink128.SortOrder = 2
        '
        'C1CommandLink127
        '
        Me.C1CommandLink127.Command = Me.C1Command106
        Me.C1CommandLink127.SortOrder = 3
        '
        'C1CommandLink126
        '
        Me.C1CommandLink126.Command = Me.C1Command112
        Me.C1CommandLink126.SortOrder = 4
        '
        'C1CommandMenu9
        '
        Me.C1CommandMenu9.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink160, Me.C1CommandLink159, Me.C1CommandLink59})
        Me.C1CommandMenu9.HideNonRecentLinks = False
        Me.C1CommandMenu9.Icon = CType(resources.GetObject("C1CommandMenu9.Icon"), System.Drawing.Icon)
        Me.C1CommandMenu9.Name = "C1CommandMenu9"
        Me.C1CommandMenu9.Text = "TYÖKALUT"
        Me.C1CommandMenu9.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink160
        '
        Me.C1CommandLink160.Command = Me.C1Command135
        '
        'C1Command135
        '
        Me.C1Command135.Icon = CType(resources.GetObject("C1Command135.Icon"), System.Drawing.Icon)
        Me.C1Command135.Name = "C1Command135"
        Me.C1Command135.Text = "ASETUKSET"
        '
        'C1CommandLink159
        '
        Me.C1CommandLink159.SortOrder = 1
        Me.C1CommandLink159.Text = "-"
        '
        'C1CommandLink59
        '
        Me.C1CommandLink59.Command = Me.C1Command54
        Me.C1CommandLink59.SortOrder = 2
        '
        'C1Command138
        '
        Me.C1Command138.Name = "C1Command138"
        Me.C1Command138.Text = "Perus asetukset"
        '
        'C1Command139
        '
        Me.C1Command139.Name = "C1Command139"
        Me.C1Command139.Text = "Perus asetukset"
        '
        'C1Command140
        '
        Me.C1Command140.Name = "C1Command140"
        Me.C1Command140.Text = "New Command"
        '
        'C1Command142
        '
        Me.C1Command142.Name = "C1Command142"
        Me.C1Command142.Text = "Lähtörajoitin: Sytytysennakko"
        '
        'C1Command144
        '
        Me.C1Command144.Name = "C1Command144"
        Me.C1Command144.Text = "Lähtörajoitoitin: Ruiskutuksen katkaisu %"
        '
        'C1Command146
        '
        Me.C1Command146.Name = "C1Command146"
        Me.C1Command146.Text = "Lähtörajoitin: Tavoite ahtopaine"
        '
        'C1Command147
        '
        Me.C1Command147.Name = "C1Command147"
        Me.C1Command147.Text = "Lähtörajoitin: Sytytyksen korjaus vs ahtopaine"
        '
        'C1Command148
        '
        Me.C1Command148.Name = "C1Command148"
        Me.C1Command148.Text = "-"
        '
        'C1CommandMenu10
        '
        Me.C1CommandMenu10.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink171, Me.C1CommandLink177, Me.C1CommandLink170, Me.C1CommandLink172})
        Me.C1CommandMenu10.HideNonRecentLinks = False
        Me.C1CommandMenu10.Name = "C1CommandMenu10"
        Me.C1CommandMenu10.Text = "New &Command"
        Me.C1CommandMenu10.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink171
        '
        Me.C1CommandLink171.Command = Me.C1Command155
        '
        'C1Command155
        '
        Me.C1Command155.Name = "C1Command155"
        Me.C1Command155.Text = "New Command"
        '
        'C1CommandLink177
        '
        Me.C1CommandLink177.Command = Me.C1Command157
        Me.C1CommandLink177.SortOrder = 1
        '
        'C1Command157
        '
        Me.C1Command157.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink178})
        Me.C1Command157.HideNonRecentLinks = False
        Me.C1Command157.Name = "C1Command157"
        Me.C1Command157.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftG
        Me.C1Command157.Text = "&New Command"
        Me.C1Command157.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink178
        '
        Me.C1CommandLink178.Command = Me.C1Command158
        '
        'C1Command158
        '
        Me.C1Command158.Name = "C1Command158"
        Me.C1Command158.Text = "New Command"
        '
        'C1CommandLink170
        '
        Me.C1CommandLink170.Command = Me.C1Command154
        Me.C1CommandLink170.SortOrder = 2
        '
        'C1Command154
        '
        Me.C1Command154.Name = "C1Command154"
        Me.C1Command154.Text = "New Command"
        '
        'C1CommandLink172
        '
        Me.C1CommandLink172.Command = Me.C1Command156
        Me.C1CommandLink172.SortOrder = 3
        '
        'C1Command156
        '
        Me.C1Command156.Name = "C1Command156"
        Me.C1Command156.Text = "New Command"
        '
        'C1Command160
        '
        Me.C1Command160.Name = "C1Command160"
        Me.C1Command160.Text = "Sytytys: Korjaus"
        '
        'C1CommandLink33
        '
        Me.C1CommandLink33.Command = Me.C1CommandMenu4
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.C1Command4
        Me.C1CommandLink3.SortOrder = 1
        '
        'C1CommandLink133
        '
        Me.C1CommandLink133.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink133.Command = Me.C1CommandMenu8
        Me.C1CommandLink133.SortOrder = 2
        '
        'C1CommandLink123
        '
        Me.C1CommandLink123.Command = Me.C1CommandDatalog
        Me.C1CommandLink123.SortOrder = 3
        '
        'C1CommandLink125
        '
        Me.C1CommandLink125.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink125.Command = Me.C1CommandMenu7
        Me.C1CommandLink125.DefaultItem = True
        Me.C1CommandLink125.SortOrder = 4
        '
        'C1CommandLink142
        '
        Me.C1CommandLink142.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink142.Command = Me.C1CommandMenu6
        Me.C1CommandLink142.SortOrder = 5
        '
        'C1CommandLink158
        '
        Me.C1CommandLink158.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink158.Command = Me.C1CommandMenu9
        Me.C1CommandLink158.SortOrder = 6
        '
        'C1CommandLink55
        '
        Me.C1CommandLink55.ButtonLook = C1.Win.C1Command.ButtonLookFlags.[Default] Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink55.Command = Me.C1CommandMenu5
        Me.C1CommandLink55.SortOrder = 7
        '
        'tmr_checksum
        '
        Me.tmr_checksum.Enabled = True
        Me.tmr_checksum.Interval = 5000
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 18)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(781, 21)
        Me.TabControl1.TabIndex = 17
        Me.TabControl1.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter1.Location = New System.Drawing.Point(0, 39)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(280, 431)
        Me.Splitter1.TabIndex = 23
        Me.Splitter1.TabStop = False
        '
        'Comm1
        '
        Me.Comm1.CommPort = 1
        Me.Comm1.DTREnable = True
        Me.Comm1.EOFChar = CType(26, Byte)
        Me.Comm1.EOFEnable = False
        Me.Comm1.Handshaking = Comm64.FLOWTYPES.comNone
        Me.Comm1.InBufferSize = 4096
        Me.Comm1.InputLen = 4096
        Me.Comm1.NullDisgard = False
        Me.Comm1.OutBufferSize = 4096
        Me.Comm1.ParentForm = Me
        Me.Comm1.ParityReplace = "?"c
        Me.Comm1.rThreshold = 1
        Me.Comm1.RTSEnable = True
        Me.Comm1.RxTimeout = 0
        Me.Comm1.Settings = "9600,n,8,1"
        Me.Comm1.sThreshold = 1
        Me.Comm1.TxTimeout = 0
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.Color.Gray
        Me.lblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFileName.ForeColor = System.Drawing.Color.White
        Me.lblFileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFileName.Location = New System.Drawing.Point(351, 130)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(44, 18)
        Me.lblFileName.TabIndex = 26
        Me.lblFileName.Text = "temp"
        Me.lblFileName.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(186, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Tiedosto:"
        Me.Label1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(186, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Päivämäärä:"
        Me.Label3.Visible = False
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.BackColor = System.Drawing.Color.Gray
        Me.lbldate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbldate.ForeColor = System.Drawing.Color.White
        Me.lbldate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbldate.Location = New System.Drawing.Point(351, 157)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(18, 18)
        Me.lbldate.TabIndex = 30
        Me.lbldate.Text = "0"
        Me.lbldate.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(600, 39)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(181, 251)
        Me.ListBox1.TabIndex = 36
        Me.ListBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(236, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 28)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Timer5
        '
        Me.Timer5.Interval = 800
        '
        'Timer6
        '
        Me.Timer6.Interval = 5000
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Interval = 3000
        '
        'Timer10
        '
        Me.Timer10.Enabled = True
        '
        'Timer12
        '
        Me.Timer12.Interval = 15000
        '
        'Timer13
        '
        Me.Timer13.Interval = 3000
        '
        'Timer14
        '
        Me.Timer14.Enabled = True
        Me.Timer14.Interval = 6000
        '
        'Timer15
        '
        Me.Timer15.Interval = 3000
        '
        'tmrSendAll
        '
        Me.tmrSendAll.Interval = 25000
        '
        'C1CommandLink182
        '
        Me.C1CommandLink182.Command = Me.C1Command164
        Me.C1CommandLink182.SortOrder = 4
        '
        'C1Command164
        '
        Me.C1Command164.Name = "C1Command164"
        Me.C1Command164.Text = "Joutokäynnisin säätö vahvistus"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(781, 495)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.C1MainMenu1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "ALVEMEX.32b (Special Tuning Quaberix Oy - Finland)"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
