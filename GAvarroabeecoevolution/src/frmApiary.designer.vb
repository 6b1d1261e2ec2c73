Partial Class frmApiary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim PrintInfo1 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo1 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo2 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo2 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo3 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo3 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo4 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo4 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo5 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo5 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo6 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo6 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo7 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo7 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo8 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo8 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo9 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo9 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo10 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo10 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo11 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo11 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo12 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo12 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo13 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo13 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo14 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo14 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo15 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo15 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo16 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo16 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo17 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo17 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo18 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo18 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo19 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo19 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo20 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo20 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo21 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo21 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo22 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo22 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo23 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo23 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo24 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo24 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo25 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo25 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo26 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo26 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo27 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo27 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo28 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo28 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo29 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo29 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo30 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo30 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo31 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo31 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo32 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo32 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo33 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo33 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo34 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo34 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo35 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo35 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo36 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo36 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo37 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo37 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo38 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo38 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo39 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo39 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo40 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo40 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo41 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo41 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo42 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo42 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo43 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo43 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo44 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo44 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo45 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo45 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo46 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo46 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo47 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo47 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo48 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo48 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo49 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo49 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo50 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo50 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo51 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo51 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo52 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo52 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo53 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo53 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo54 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo54 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo55 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo55 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim PrintInfo56 As Bratemex.MyControls.PrintInfo = New Bratemex.MyControls.PrintInfo()
        Dim WizardInfo56 As Bratemex.MyControls.WizardInfo = New Bratemex.MyControls.WizardInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApiary))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.ChartVpravoNahore = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartVlevoDole = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChartVpravoDole = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartVlevoNahore = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.gbColoniesInput = New System.Windows.Forms.GroupBox()
        Me.rbMatingWithinApiary = New System.Windows.Forms.RadioButton()
        Me.rbShareMitesDuringSwarming = New System.Windows.Forms.RadioButton()
        Me.rbCopyMitesDuringSwarming = New System.Windows.Forms.RadioButton()
        Me.rbClearMitesinSwarms = New System.Windows.Forms.RadioButton()
        Me.rbMakingSplits = New System.Windows.Forms.RadioButton()
        Me.rbSwarming = New System.Windows.Forms.RadioButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.rbMatingInbreedingSister_Brother = New System.Windows.Forms.RadioButton()
        Me.rbMatingOutsideApiary = New System.Windows.Forms.RadioButton()
        Me.rbMatingControlled = New System.Windows.Forms.RadioButton()
        Me.rbSelectByTimeWithoutTreatment = New System.Windows.Forms.RadioButton()
        Me.rbSelectNoSelection = New System.Windows.Forms.RadioButton()
        Me.rbSelectByTreatmentDateAndDailyMiteDrop = New System.Windows.Forms.RadioButton()
        Me.rbSelectByDailyMiteDropGrowRate = New System.Windows.Forms.RadioButton()
        Me.rbSelectByDailyMiteDrop = New System.Windows.Forms.RadioButton()
        Me.rbSelectByFittness = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gbMitesOutput = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.bgwMain = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpInput = New System.Windows.Forms.TabPage()
        Me.gbColoniesAround = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnColoniesAroundFind = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.gbColoniesOutput = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.gbMitesInput = New System.Windows.Forms.GroupBox()
        Me.rbInbreeding0 = New System.Windows.Forms.RadioButton()
        Me.rbInbreeding100 = New System.Windows.Forms.RadioButton()
        Me.rbInbreedingReal = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.gbTreatment = New System.Windows.Forms.GroupBox()
        Me.ChbTreatment3 = New System.Windows.Forms.CheckBox()
        Me.ChbTreatment2 = New System.Windows.Forms.CheckBox()
        Me.ChbTreatment1 = New System.Windows.Forms.CheckBox()
        Me.ChbTreatment0 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.tpGrafy1 = New System.Windows.Forms.TabPage()
        Me.tpGrafy2 = New System.Windows.Forms.TabPage()
        Me.ChartColoniesRelativeChange = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartMitesRelativeChange = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuItemFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Start_StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtColonyReprodAround = New Bratemex.MyControls.TextBox()
        Me.txtHorTransmissionAround = New Bratemex.MyControls.TextBox()
        Me.txtLethalNoOfMitesAround = New Bratemex.MyControls.TextBox()
        Me.txtGroomingAround = New Bratemex.MyControls.TextBox()
        Me.txtPathogenityAround = New Bratemex.MyControls.TextBox()
        Me.txtReproductiveRateAround = New Bratemex.MyControls.TextBox()
        Me.txtMitesSeazonalAround = New Bratemex.MyControls.TextBox()
        Me.txtMiteReproductiveCyclesAround = New Bratemex.MyControls.TextBox()
        Me.txtColoniesAroundFile = New Bratemex.MyControls.TextBox()
        Me.txtColoniesAroundNoOf = New Bratemex.MyControls.TextBox()
        Me.txtKomentar = New Bratemex.MyControls.TextBox()
        Me.txtReinvasion = New Bratemex.MyControls.TextBox()
        Me.txtColonyReprodAver = New Bratemex.MyControls.TextBox()
        Me.txtHorTransmissionAver = New Bratemex.MyControls.TextBox()
        Me.txtColonyGen = New Bratemex.MyControls.TextBox()
        Me.txtDied = New Bratemex.MyControls.TextBox()
        Me.txtColonies_count = New Bratemex.MyControls.TextBox()
        Me.txtLethalNoOfMitesAver = New Bratemex.MyControls.TextBox()
        Me.txtGroomingAver = New Bratemex.MyControls.TextBox()
        Me.txtNoOfYears = New Bratemex.MyControls.TextBox()
        Me.txtPathogenityRandomize = New Bratemex.MyControls.TextBox()
        Me.txtPathogenityAverInput = New Bratemex.MyControls.TextBox()
        Me.txtReprRateRandomize = New Bratemex.MyControls.TextBox()
        Me.txtMitesInitialNoRandomize = New Bratemex.MyControls.TextBox()
        Me.txtReprCyclesRandomize = New Bratemex.MyControls.TextBox()
        Me.txtReproductiveRateAverInput = New Bratemex.MyControls.TextBox()
        Me.txtMitesInitialNo = New Bratemex.MyControls.TextBox()
        Me.txtReproductiveCyclesAverInput = New Bratemex.MyControls.TextBox()
        Me.txtPathogenityAver = New Bratemex.MyControls.TextBox()
        Me.txtReproductiveRateAver = New Bratemex.MyControls.TextBox()
        Me.txtMitesSeazonalAver = New Bratemex.MyControls.TextBox()
        Me.txtMitesAver = New Bratemex.MyControls.TextBox()
        Me.txtMiteReproductiveCyclesAver = New Bratemex.MyControls.TextBox()
        Me.txtMitesGeneration = New Bratemex.MyControls.TextBox()
        Me.txtSwarmsRandomize = New Bratemex.MyControls.TextBox()
        Me.txtHorTransmitionRandomize = New Bratemex.MyControls.TextBox()
        Me.txtLethalNoOfMitesRandomize = New Bratemex.MyControls.TextBox()
        Me.txtGroomingRandomize = New Bratemex.MyControls.TextBox()
        Me.txtRateOfWorstQueens = New Bratemex.MyControls.TextBox()
        Me.txtRateOfBestQueens = New Bratemex.MyControls.TextBox()
        Me.txtColonyReprodAverInput = New Bratemex.MyControls.TextBox()
        Me.txtHorTransmissionAverInput = New Bratemex.MyControls.TextBox()
        Me.txtColoniesCountInitial = New Bratemex.MyControls.TextBox()
        Me.txtLethalNoOfMitesAverInput = New Bratemex.MyControls.TextBox()
        Me.txtGroomingAverInput = New Bratemex.MyControls.TextBox()
        Me.txtTreatment0Efficiency = New Bratemex.MyControls.TextBox()
        Me.txtTreatment3Efficiency = New Bratemex.MyControls.TextBox()
        Me.txtTreatment0Threshold = New Bratemex.MyControls.TextBox()
        Me.txtTreatment3Month = New Bratemex.MyControls.TextBox()
        Me.txtTreatment3Threshold = New Bratemex.MyControls.TextBox()
        Me.txtTreatment1Efficiency = New Bratemex.MyControls.TextBox()
        Me.txtTreatment2Efficiency = New Bratemex.MyControls.TextBox()
        Me.txtTreatment1Month = New Bratemex.MyControls.TextBox()
        Me.txtTreatment1Threshold = New Bratemex.MyControls.TextBox()
        Me.txtTreatment2Month = New Bratemex.MyControls.TextBox()
        Me.txtTreatment2Threshold = New Bratemex.MyControls.TextBox()
        CType(Me.ChartVpravoNahore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartVlevoDole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartVpravoDole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartVlevoNahore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbColoniesInput.SuspendLayout()
        Me.gbMitesOutput.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpInput.SuspendLayout()
        Me.gbColoniesAround.SuspendLayout()
        Me.gbColoniesOutput.SuspendLayout()
        Me.gbMitesInput.SuspendLayout()
        Me.gbTreatment.SuspendLayout()
        Me.tpGrafy1.SuspendLayout()
        Me.tpGrafy2.SuspendLayout()
        CType(Me.ChartColoniesRelativeChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartMitesRelativeChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Grooming"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Lethal number of mites"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Horizontal transmission"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "No."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(291, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "datum"
        '
        'txtDatum
        '
        Me.txtDatum.Enabled = False
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDatum.Location = New System.Drawing.Point(333, krok)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(136, 22)
        Me.txtDatum.TabIndex = 3
        '
        'ChartVpravoNahore
        '
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 12
        ChartArea1.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Years
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsLogarithmic = True
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisY.Title = "Lethal number of mites, mites (-)"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisY2.Title = "pathogenity, Reprod. rate & cycles"
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.Name = "ChartArea1"
        Me.ChartVpravoNahore.ChartAreas.Add(ChartArea1)
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Me.ChartVpravoNahore.Legends.Add(Legend3)
        Me.ChartVpravoNahore.Location = New System.Drawing.Point(715, 6)
        Me.ChartVpravoNahore.Name = "ChartVpravoNahore"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChartVpravoNahore.Series.Add(Series1)
        Me.ChartVpravoNahore.Size = New System.Drawing.Size(613, 412)
        Me.ChartVpravoNahore.TabIndex = 4
        Me.ChartVpravoNahore.Text = "Chart1"
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Title2.Name = "Title1"
        Title2.Text = "Average values in entire population"
        Me.ChartVpravoNahore.Titles.Add(Title2)
        '
        'ChartVlevoDole
        '
        ChartArea2.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisX.Minimum = 0R
        ChartArea2.AxisX.Title = "Colony sorted by Health"
        ChartArea2.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsLogarithmic = True
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisY.Title = "Lethal number of mites, mites, Health (-)"
        ChartArea2.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisY2.IsLabelAutoFit = False
        ChartArea2.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisY2.Title = " Reprod. rate & cycles"
        ChartArea2.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.Name = "ChartArea1"
        Me.ChartVlevoDole.ChartAreas.Add(ChartArea2)
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Me.ChartVlevoDole.Legends.Add(Legend1)
        Me.ChartVlevoDole.Location = New System.Drawing.Point(6, 424)
        Me.ChartVlevoDole.Name = "ChartVlevoDole"
        Series11.ChartArea = "ChartArea1"
        Series11.Legend = "Legend1"
        Series11.Name = "Series1"
        Me.ChartVlevoDole.Series.Add(Series11)
        Me.ChartVlevoDole.Size = New System.Drawing.Size(703, 397)
        Me.ChartVlevoDole.TabIndex = 4
        Me.ChartVlevoDole.Text = "Chart1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Reprod. rate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Repr. cycles"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Generation"
        '
        'ChartVpravoDole
        '
        ChartArea3.AxisX.LabelAutoFitMaxFontSize = 12
        ChartArea3.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea3.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisY.IsLabelAutoFit = False
        ChartArea3.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisY.Minimum = 0R
        ChartArea3.AxisY.Title = "Colonies (%)"
        ChartArea3.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisY2.IsLabelAutoFit = False
        ChartArea3.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisY2.Title = "Hor. transmiss., grooming (1/day)"
        ChartArea3.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.Name = "ChartArea1"
        Me.ChartVpravoDole.ChartAreas.Add(ChartArea3)
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Me.ChartVpravoDole.Legends.Add(Legend2)
        Me.ChartVpravoDole.Location = New System.Drawing.Point(715, 424)
        Me.ChartVpravoDole.Name = "ChartVpravoDole"
        Series12.ChartArea = "ChartArea1"
        Series12.Legend = "Legend1"
        Series12.Name = "Series1"
        Me.ChartVpravoDole.Series.Add(Series12)
        Me.ChartVpravoDole.Size = New System.Drawing.Size(602, 395)
        Me.ChartVpravoDole.TabIndex = 4
        Me.ChartVpravoDole.Text = "Chart1"
        Title4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Title4.Name = "Title1"
        Title4.Text = "Average values in entire population"
        Me.ChartVpravoDole.Titles.Add(Title4)
        '
        'ChartVlevoNahore
        '
        ChartArea4.AxisX.IsLabelAutoFit = False
        ChartArea4.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.AxisX.Minimum = 0R
        ChartArea4.AxisX.Title = "Colony sorted by Health"
        ChartArea4.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.AxisY.IsLabelAutoFit = False
        ChartArea4.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.AxisY.Title = "Pathogenity of mites (-)"
        ChartArea4.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.AxisY2.IsLabelAutoFit = False
        ChartArea4.AxisY2.IsLogarithmic = True
        ChartArea4.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.AxisY2.Title = "grooming, hor. transmiss. (1/day)"
        ChartArea4.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea4.Name = "ChartArea1"
        Me.ChartVlevoNahore.ChartAreas.Add(ChartArea4)
        Legend6.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend6.IsTextAutoFit = False
        Legend6.Name = "Legend1"
        Me.ChartVlevoNahore.Legends.Add(Legend6)
        Me.ChartVlevoNahore.Location = New System.Drawing.Point(6, 6)
        Me.ChartVlevoNahore.Name = "ChartVlevoNahore"
        Series13.ChartArea = "ChartArea1"
        Series13.Legend = "Legend1"
        Series13.Name = "Series1"
        Me.ChartVlevoNahore.Series.Add(Series13)
        Me.ChartVlevoNahore.Size = New System.Drawing.Size(703, 413)
        Me.ChartVlevoNahore.TabIndex = 4
        Me.ChartVlevoNahore.Text = "Chart1"
        '
        'gbColoniesInput
        '
        Me.gbColoniesInput.BackColor = System.Drawing.Color.Orange
        Me.gbColoniesInput.Controls.Add(Me.TextBox2)
        Me.gbColoniesInput.Controls.Add(Me.rbMatingWithinApiary)
        Me.gbColoniesInput.Controls.Add(Me.rbShareMitesDuringSwarming)
        Me.gbColoniesInput.Controls.Add(Me.rbCopyMitesDuringSwarming)
        Me.gbColoniesInput.Controls.Add(Me.rbClearMitesinSwarms)
        Me.gbColoniesInput.Controls.Add(Me.rbMakingSplits)
        Me.gbColoniesInput.Controls.Add(Me.rbSwarming)
        Me.gbColoniesInput.Controls.Add(Me.Label49)
        Me.gbColoniesInput.Controls.Add(Me.Label47)
        Me.gbColoniesInput.Controls.Add(Me.rbMatingInbreedingSister_Brother)
        Me.gbColoniesInput.Controls.Add(Me.rbMatingOutsideApiary)
        Me.gbColoniesInput.Controls.Add(Me.rbMatingControlled)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectByTimeWithoutTreatment)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectNoSelection)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectByTreatmentDateAndDailyMiteDrop)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectByDailyMiteDropGrowRate)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectByDailyMiteDrop)
        Me.gbColoniesInput.Controls.Add(Me.TextBox1)
        Me.gbColoniesInput.Controls.Add(Me.rbSelectByFittness)
        Me.gbColoniesInput.Controls.Add(Me.txtSwarmsRandomize)
        Me.gbColoniesInput.Controls.Add(Me.txtHorTransmitionRandomize)
        Me.gbColoniesInput.Controls.Add(Me.txtLethalNoOfMitesRandomize)
        Me.gbColoniesInput.Controls.Add(Me.txtGroomingRandomize)
        Me.gbColoniesInput.Controls.Add(Me.txtRateOfWorstQueens)
        Me.gbColoniesInput.Controls.Add(Me.txtRateOfBestQueens)
        Me.gbColoniesInput.Controls.Add(Me.txtColonyReprodAverInput)
        Me.gbColoniesInput.Controls.Add(Me.txtHorTransmissionAverInput)
        Me.gbColoniesInput.Controls.Add(Me.Label1)
        Me.gbColoniesInput.Controls.Add(Me.txtColoniesCountInitial)
        Me.gbColoniesInput.Controls.Add(Me.Label34)
        Me.gbColoniesInput.Controls.Add(Me.Label33)
        Me.gbColoniesInput.Controls.Add(Me.Label48)
        Me.gbColoniesInput.Controls.Add(Me.Label20)
        Me.gbColoniesInput.Controls.Add(Me.txtLethalNoOfMitesAverInput)
        Me.gbColoniesInput.Controls.Add(Me.txtGroomingAverInput)
        Me.gbColoniesInput.Controls.Add(Me.Label22)
        Me.gbColoniesInput.Controls.Add(Me.Label19)
        Me.gbColoniesInput.Controls.Add(Me.ShapeContainer1)
        Me.gbColoniesInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbColoniesInput.Location = New System.Drawing.Point(8, 13)
        Me.gbColoniesInput.Name = "gbColoniesInput"
        Me.gbColoniesInput.Size = New System.Drawing.Size(369, 717)
        Me.gbColoniesInput.TabIndex = 13
        Me.gbColoniesInput.TabStop = False
        Me.gbColoniesInput.Text = "Colonies - input form"
        '
        'rbMatingWithinApiary
        '
        Me.rbMatingWithinApiary.AutoCheck = False
        Me.rbMatingWithinApiary.AutoSize = True
        Me.rbMatingWithinApiary.Location = New System.Drawing.Point(18, 540)
        Me.rbMatingWithinApiary.Name = "rbMatingWithinApiary"
        Me.rbMatingWithinApiary.Size = New System.Drawing.Size(229, 20)
        Me.rbMatingWithinApiary.TabIndex = 12
        Me.rbMatingWithinApiary.Text = "Random natural  within apiary"
        Me.rbMatingWithinApiary.UseVisualStyleBackColor = True
        '
        'rbShareMitesDuringSwarming
        '
        Me.rbShareMitesDuringSwarming.AutoCheck = False
        Me.rbShareMitesDuringSwarming.AutoSize = True
        Me.rbShareMitesDuringSwarming.Checked = True
        Me.rbShareMitesDuringSwarming.Location = New System.Drawing.Point(17, 654)
        Me.rbShareMitesDuringSwarming.Name = "rbShareMitesDuringSwarming"
        Me.rbShareMitesDuringSwarming.Size = New System.Drawing.Size(331, 20)
        Me.rbShareMitesDuringSwarming.TabIndex = 8
        Me.rbShareMitesDuringSwarming.Text = "Share mites during swarming (35% in swarm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rbShareMitesDuringSwarming.UseVisualStyleBackColor = True
        '
        'rbCopyMitesDuringSwarming
        '
        Me.rbCopyMitesDuringSwarming.AutoCheck = False
        Me.rbCopyMitesDuringSwarming.AutoSize = True
        Me.rbCopyMitesDuringSwarming.Location = New System.Drawing.Point(17, 630)
        Me.rbCopyMitesDuringSwarming.Name = "rbCopyMitesDuringSwarming"
        Me.rbCopyMitesDuringSwarming.Size = New System.Drawing.Size(278, 20)
        Me.rbCopyMitesDuringSwarming.TabIndex = 8
        Me.rbCopyMitesDuringSwarming.Text = "Copy mites during swarming/splitting"
        Me.rbCopyMitesDuringSwarming.UseVisualStyleBackColor = True
        '
        'rbClearMitesinSwarms
        '
        Me.rbClearMitesinSwarms.AutoCheck = False
        Me.rbClearMitesinSwarms.AutoSize = True
        Me.rbClearMitesinSwarms.Location = New System.Drawing.Point(17, 680)
        Me.rbClearMitesinSwarms.Name = "rbClearMitesinSwarms"
        Me.rbClearMitesinSwarms.Size = New System.Drawing.Size(218, 20)
        Me.rbClearMitesinSwarms.TabIndex = 8
        Me.rbClearMitesinSwarms.Text = "Clear mites in splits/swarms" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rbClearMitesinSwarms.UseVisualStyleBackColor = True
        '
        'rbMakingSplits
        '
        Me.rbMakingSplits.AutoCheck = False
        Me.rbMakingSplits.AutoSize = True
        Me.rbMakingSplits.Checked = True
        Me.rbMakingSplits.Location = New System.Drawing.Point(19, 242)
        Me.rbMakingSplits.Name = "rbMakingSplits"
        Me.rbMakingSplits.Size = New System.Drawing.Size(302, 20)
        Me.rbMakingSplits.TabIndex = 15
        Me.rbMakingSplits.TabStop = True
        Me.rbMakingSplits.Text = "Making splits and artifitial queen rearing"
        Me.rbMakingSplits.UseVisualStyleBackColor = True
        '
        'rbSwarming
        '
        Me.rbSwarming.AutoCheck = False
        Me.rbSwarming.AutoSize = True
        Me.rbSwarming.Location = New System.Drawing.Point(19, 268)
        Me.rbSwarming.Name = "rbSwarming"
        Me.rbSwarming.Size = New System.Drawing.Size(145, 20)
        Me.rbSwarming.TabIndex = 15
        Me.rbSwarming.Text = "Natural swarming"
        Me.rbSwarming.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label49.Location = New System.Drawing.Point(16, 490)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 16)
        Me.Label49.TabIndex = 13
        Me.Label49.Text = "Mating:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label47.Location = New System.Drawing.Point(15, 302)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(328, 16)
        Me.Label47.TabIndex = 13
        Me.Label47.Text = "Select queens/drones for artifitial breeding by:"
        Me.ToolTip1.SetToolTip(Me.Label47, "In case of drones it applies for swarming as well.")
        '
        'rbMatingInbreedingSister_Brother
        '
        Me.rbMatingInbreedingSister_Brother.AutoCheck = False
        Me.rbMatingInbreedingSister_Brother.AutoSize = True
        Me.rbMatingInbreedingSister_Brother.Location = New System.Drawing.Point(17, 589)
        Me.rbMatingInbreedingSister_Brother.Name = "rbMatingInbreedingSister_Brother"
        Me.rbMatingInbreedingSister_Brother.Size = New System.Drawing.Size(209, 20)
        Me.rbMatingInbreedingSister_Brother.TabIndex = 12
        Me.rbMatingInbreedingSister_Brother.Text = "Inbreeding Sister x Brother"
        Me.rbMatingInbreedingSister_Brother.UseVisualStyleBackColor = True
        '
        'rbMatingOutsideApiary
        '
        Me.rbMatingOutsideApiary.AutoCheck = False
        Me.rbMatingOutsideApiary.AutoSize = True
        Me.rbMatingOutsideApiary.Location = New System.Drawing.Point(17, 563)
        Me.rbMatingOutsideApiary.Name = "rbMatingOutsideApiary"
        Me.rbMatingOutsideApiary.Size = New System.Drawing.Size(260, 20)
        Me.rbMatingOutsideApiary.TabIndex = 12
        Me.rbMatingOutsideApiary.Text = "Natural mating with drones around"
        Me.rbMatingOutsideApiary.UseVisualStyleBackColor = True
        '
        'rbMatingControlled
        '
        Me.rbMatingControlled.AutoCheck = False
        Me.rbMatingControlled.AutoSize = True
        Me.rbMatingControlled.Checked = True
        Me.rbMatingControlled.Location = New System.Drawing.Point(19, 509)
        Me.rbMatingControlled.Name = "rbMatingControlled"
        Me.rbMatingControlled.Size = New System.Drawing.Size(305, 20)
        Me.rbMatingControlled.TabIndex = 12
        Me.rbMatingControlled.Text = "With the fitest  drones from best colonies"
        Me.rbMatingControlled.UseVisualStyleBackColor = True
        '
        'rbSelectByTimeWithoutTreatment
        '
        Me.rbSelectByTimeWithoutTreatment.AutoCheck = False
        Me.rbSelectByTimeWithoutTreatment.AutoSize = True
        Me.rbSelectByTimeWithoutTreatment.Location = New System.Drawing.Point(17, 374)
        Me.rbSelectByTimeWithoutTreatment.Name = "rbSelectByTimeWithoutTreatment"
        Me.rbSelectByTimeWithoutTreatment.Size = New System.Drawing.Size(333, 20)
        Me.rbSelectByTimeWithoutTreatment.TabIndex = 10
        Me.rbSelectByTimeWithoutTreatment.Text = "The lowest time elapsed since last treatment"
        Me.ToolTip1.SetToolTip(Me.rbSelectByTimeWithoutTreatment, "The higher the better")
        Me.rbSelectByTimeWithoutTreatment.UseVisualStyleBackColor = True
        '
        'rbSelectNoSelection
        '
        Me.rbSelectNoSelection.AutoCheck = False
        Me.rbSelectNoSelection.AutoSize = True
        Me.rbSelectNoSelection.Location = New System.Drawing.Point(17, 451)
        Me.rbSelectNoSelection.Name = "rbSelectNoSelection"
        Me.rbSelectNoSelection.Size = New System.Drawing.Size(84, 20)
        Me.rbSelectNoSelection.TabIndex = 10
        Me.rbSelectNoSelection.Text = "Random"
        Me.rbSelectNoSelection.UseVisualStyleBackColor = True
        '
        'rbSelectByTreatmentDateAndDailyMiteDrop
        '
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.AutoCheck = False
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.AutoSize = True
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.Location = New System.Drawing.Point(17, 399)
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.Name = "rbSelectByTreatmentDateAndDailyMiteDrop"
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.Size = New System.Drawing.Size(220, 20)
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.TabIndex = 10
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.Text = "Combination of two previous" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.rbSelectByTreatmentDateAndDailyMiteDrop, "colonies with the same values of the time elapsed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "since the la" & _
        "st treatment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are sorted by the daily mite drop")
        Me.rbSelectByTreatmentDateAndDailyMiteDrop.UseVisualStyleBackColor = True
        '
        'rbSelectByDailyMiteDropGrowRate
        '
        Me.rbSelectByDailyMiteDropGrowRate.AutoCheck = False
        Me.rbSelectByDailyMiteDropGrowRate.AutoSize = True
        Me.rbSelectByDailyMiteDropGrowRate.Location = New System.Drawing.Point(17, 425)
        Me.rbSelectByDailyMiteDropGrowRate.Name = "rbSelectByDailyMiteDropGrowRate"
        Me.rbSelectByDailyMiteDropGrowRate.Size = New System.Drawing.Size(279, 20)
        Me.rbSelectByDailyMiteDropGrowRate.TabIndex = 10
        Me.rbSelectByDailyMiteDropGrowRate.Text = "The lowest daily mite-drop-grow-rate"
        Me.ToolTip1.SetToolTip(Me.rbSelectByDailyMiteDropGrowRate, "The lower the better")
        Me.rbSelectByDailyMiteDropGrowRate.UseVisualStyleBackColor = True
        '
        'rbSelectByDailyMiteDrop
        '
        Me.rbSelectByDailyMiteDrop.AutoCheck = False
        Me.rbSelectByDailyMiteDrop.AutoSize = True
        Me.rbSelectByDailyMiteDrop.Location = New System.Drawing.Point(17, 348)
        Me.rbSelectByDailyMiteDrop.Name = "rbSelectByDailyMiteDrop"
        Me.rbSelectByDailyMiteDrop.Size = New System.Drawing.Size(209, 20)
        Me.rbSelectByDailyMiteDrop.TabIndex = 10
        Me.rbSelectByDailyMiteDrop.Text = "The lowest daily mite-drop"
        Me.rbSelectByDailyMiteDrop.UseVisualStyleBackColor = True
        '
        'rbSelectByFittness
        '
        Me.rbSelectByFittness.AutoCheck = False
        Me.rbSelectByFittness.AutoSize = True
        Me.rbSelectByFittness.Checked = True
        Me.rbSelectByFittness.Location = New System.Drawing.Point(17, 321)
        Me.rbSelectByFittness.Name = "rbSelectByFittness"
        Me.rbSelectByFittness.Size = New System.Drawing.Size(133, 20)
        Me.rbSelectByFittness.TabIndex = 9
        Me.rbSelectByFittness.TabStop = True
        Me.rbSelectByFittness.Text = "The best health"
        Me.rbSelectByFittness.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Initial population"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.Location = New System.Drawing.Point(13, 208)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(282, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Rate of worst colonies for negative selection (%)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label33.Location = New System.Drawing.Point(13, 180)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(271, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Rate of best colonies selected as breeders (%)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label48.Location = New System.Drawing.Point(12, 141)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(151, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Colony reproduction (1/y)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 115)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(171, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Horizontal transmission (%/d)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 60)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Grooming"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Lethal number of mites"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape5, Me.LineShape4, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(363, 696)
        Me.ShapeContainer1.TabIndex = 16
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderWidth = 2
        Me.LineShape3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape3.Name = "LineShape1"
        Me.LineShape3.X1 = 11
        Me.LineShape3.X2 = 324
        Me.LineShape3.Y1 = 597
        Me.LineShape3.Y2 = 597
        '
        'LineShape5
        '
        Me.LineShape5.BorderWidth = 2
        Me.LineShape5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape5.Name = "LineShape1"
        Me.LineShape5.X1 = 12
        Me.LineShape5.X2 = 325
        Me.LineShape5.Y1 = 151
        Me.LineShape5.Y2 = 151
        '
        'LineShape4
        '
        Me.LineShape4.BorderWidth = 2
        Me.LineShape4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape4.Name = "LineShape1"
        Me.LineShape4.X1 = 11
        Me.LineShape4.X2 = 324
        Me.LineShape4.Y1 = 460
        Me.LineShape4.Y2 = 460
        '
        'LineShape2
        '
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape2.Name = "LineShape1"
        Me.LineShape2.X1 = 11
        Me.LineShape2.X2 = 324
        Me.LineShape2.Y1 = 275
        Me.LineShape2.Y2 = 275
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 13
        Me.LineShape1.X2 = 326
        Me.LineShape1.Y1 = 215
        Me.LineShape1.Y2 = 215
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(228, 26)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Died " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(due to lack of resources/due to mites)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Actual number of alive colonies"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Generation"
        '
        'gbMitesOutput
        '
        Me.gbMitesOutput.Controls.Add(Me.txtPathogenityAver)
        Me.gbMitesOutput.Controls.Add(Me.txtReproductiveRateAver)
        Me.gbMitesOutput.Controls.Add(Me.Label45)
        Me.gbMitesOutput.Controls.Add(Me.Label5)
        Me.gbMitesOutput.Controls.Add(Me.txtMitesSeazonalAver)
        Me.gbMitesOutput.Controls.Add(Me.txtMitesAver)
        Me.gbMitesOutput.Controls.Add(Me.txtMiteReproductiveCyclesAver)
        Me.gbMitesOutput.Controls.Add(Me.txtMitesGeneration)
        Me.gbMitesOutput.Controls.Add(Me.Label16)
        Me.gbMitesOutput.Controls.Add(Me.Label8)
        Me.gbMitesOutput.Controls.Add(Me.Label7)
        Me.gbMitesOutput.Controls.Add(Me.Label9)
        Me.gbMitesOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbMitesOutput.Location = New System.Drawing.Point(923, 13)
        Me.gbMitesOutput.Name = "gbMitesOutput"
        Me.gbMitesOutput.Size = New System.Drawing.Size(249, 246)
        Me.gbMitesOutput.TabIndex = 14
        Me.gbMitesOutput.TabStop = False
        Me.gbMitesOutput.Text = "Mites - actual average values"
        Me.ToolTip1.SetToolTip(Me.gbMitesOutput, "Average values over population")
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label45.Location = New System.Drawing.Point(10, 59)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(119, 13)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "Aver. No. in seazon"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Pathogenity"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Initial No."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(628, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Years of calculation"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpInput)
        Me.TabControl1.Controls.Add(Me.tpGrafy1)
        Me.TabControl1.Controls.Add(Me.tpGrafy2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1407, 810)
        Me.TabControl1.TabIndex = 15
        '
        'tpInput
        '
        Me.tpInput.BackColor = System.Drawing.Color.Khaki
        Me.tpInput.Controls.Add(Me.gbColoniesAround)
        Me.tpInput.Controls.Add(Me.txtKomentar)
        Me.tpInput.Controls.Add(Me.txtReinvasion)
        Me.tpInput.Controls.Add(Me.Label31)
        Me.tpInput.Controls.Add(Me.Label35)
        Me.tpInput.Controls.Add(Me.gbColoniesOutput)
        Me.tpInput.Controls.Add(Me.txtNoOfYears)
        Me.tpInput.Controls.Add(Me.Label13)
        Me.tpInput.Controls.Add(Me.gbMitesInput)
        Me.tpInput.Controls.Add(Me.gbMitesOutput)
        Me.tpInput.Controls.Add(Me.gbColoniesInput)
        Me.tpInput.Controls.Add(Me.gbTreatment)
        Me.tpInput.Location = New System.Drawing.Point(4, 22)
        Me.tpInput.Name = "tpInput"
        Me.tpInput.Padding = New System.Windows.Forms.Padding(3)
        Me.tpInput.Size = New System.Drawing.Size(1399, 784)
        Me.tpInput.TabIndex = 2
        Me.tpInput.Text = "Values"
        '
        'gbColoniesAround
        '
        Me.gbColoniesAround.BackColor = System.Drawing.Color.Orange
        Me.gbColoniesAround.Controls.Add(Me.txtColonyReprodAround)
        Me.gbColoniesAround.Controls.Add(Me.txtHorTransmissionAround)
        Me.gbColoniesAround.Controls.Add(Me.Label41)
        Me.gbColoniesAround.Controls.Add(Me.Label42)
        Me.gbColoniesAround.Controls.Add(Me.Label46)
        Me.gbColoniesAround.Controls.Add(Me.Label43)
        Me.gbColoniesAround.Controls.Add(Me.txtLethalNoOfMitesAround)
        Me.gbColoniesAround.Controls.Add(Me.txtGroomingAround)
        Me.gbColoniesAround.Controls.Add(Me.txtPathogenityAround)
        Me.gbColoniesAround.Controls.Add(Me.txtReproductiveRateAround)
        Me.gbColoniesAround.Controls.Add(Me.txtMitesSeazonalAround)
        Me.gbColoniesAround.Controls.Add(Me.txtMiteReproductiveCyclesAround)
        Me.gbColoniesAround.Controls.Add(Me.Label36)
        Me.gbColoniesAround.Controls.Add(Me.Label44)
        Me.gbColoniesAround.Controls.Add(Me.Label38)
        Me.gbColoniesAround.Controls.Add(Me.Label39)
        Me.gbColoniesAround.Controls.Add(Me.btnClear)
        Me.gbColoniesAround.Controls.Add(Me.btnColoniesAroundFind)
        Me.gbColoniesAround.Controls.Add(Me.Label37)
        Me.gbColoniesAround.Controls.Add(Me.Label40)
        Me.gbColoniesAround.Controls.Add(Me.txtColoniesAroundFile)
        Me.gbColoniesAround.Controls.Add(Me.txtColoniesAroundNoOf)
        Me.gbColoniesAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbColoniesAround.Location = New System.Drawing.Point(786, 312)
        Me.gbColoniesAround.Name = "gbColoniesAround"
        Me.gbColoniesAround.Size = New System.Drawing.Size(466, 222)
        Me.gbColoniesAround.TabIndex = 17
        Me.gbColoniesAround.TabStop = False
        Me.gbColoniesAround.Text = "Colonies around"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label41.Location = New System.Drawing.Point(78, 69)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 13)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "grooming"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label42.Location = New System.Drawing.Point(15, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(113, 13)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "Lethal number of mites"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label46.Location = New System.Drawing.Point(2, 153)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(126, 13)
        Me.Label46.TabIndex = 19
        Me.Label46.Text = "Colony reproduction (1/y)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label43.Location = New System.Drawing.Point(14, 126)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(114, 13)
        Me.Label43.TabIndex = 19
        Me.Label43.Text = "Horizontal transmission"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label36.Location = New System.Drawing.Point(239, 128)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 13)
        Me.Label36.TabIndex = 11
        Me.Label36.Text = "Pathogenity"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label44.Location = New System.Drawing.Point(202, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 13)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Aver. No. in seazon"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label38.Location = New System.Drawing.Point(236, 69)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 13)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Repr. cycles"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label39.Location = New System.Drawing.Point(236, 99)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 13)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Reprod. rate"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(391, 122)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(64, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnColoniesAroundFind
        '
        Me.btnColoniesAroundFind.Location = New System.Drawing.Point(391, 184)
        Me.btnColoniesAroundFind.Name = "btnColoniesAroundFind"
        Me.btnColoniesAroundFind.Size = New System.Drawing.Size(64, 23)
        Me.btnColoniesAroundFind.TabIndex = 10
        Me.btnColoniesAroundFind.Text = "Find"
        Me.btnColoniesAroundFind.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label37.Location = New System.Drawing.Point(20, 190)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "From file"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label40.Location = New System.Drawing.Point(104, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "No."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.Location = New System.Drawing.Point(383, 272)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(187, 20)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "Rate of reinvasion (%)"
        Me.ToolTip1.SetToolTip(Me.Label31, "Defines portion of mites distributed from " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a colony that died to the rest of apiary.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label35.Location = New System.Drawing.Point(383, 544)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Comments"
        '
        'gbColoniesOutput
        '
        Me.gbColoniesOutput.Controls.Add(Me.txtColonyReprodAver)
        Me.gbColoniesOutput.Controls.Add(Me.Label50)
        Me.gbColoniesOutput.Controls.Add(Me.txtHorTransmissionAver)
        Me.gbColoniesOutput.Controls.Add(Me.Label12)
        Me.gbColoniesOutput.Controls.Add(Me.Label2)
        Me.gbColoniesOutput.Controls.Add(Me.txtColonyGen)
        Me.gbColoniesOutput.Controls.Add(Me.txtDied)
        Me.gbColoniesOutput.Controls.Add(Me.Label3)
        Me.gbColoniesOutput.Controls.Add(Me.txtColonies_count)
        Me.gbColoniesOutput.Controls.Add(Me.Label4)
        Me.gbColoniesOutput.Controls.Add(Me.txtLethalNoOfMitesAver)
        Me.gbColoniesOutput.Controls.Add(Me.txtGroomingAver)
        Me.gbColoniesOutput.Controls.Add(Me.Label10)
        Me.gbColoniesOutput.Controls.Add(Me.Label11)
        Me.gbColoniesOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbColoniesOutput.Location = New System.Drawing.Point(383, 13)
        Me.gbColoniesOutput.Name = "gbColoniesOutput"
        Me.gbColoniesOutput.Size = New System.Drawing.Size(272, 246)
        Me.gbColoniesOutput.TabIndex = 13
        Me.gbColoniesOutput.TabStop = False
        Me.gbColoniesOutput.Text = "Colonies - actual average values"
        Me.ToolTip1.SetToolTip(Me.gbColoniesOutput, "Average values over population")
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label50.Location = New System.Drawing.Point(8, 136)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 13)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "Colony reproduction "
        '
        'gbMitesInput
        '
        Me.gbMitesInput.BackColor = System.Drawing.Color.IndianRed
        Me.gbMitesInput.Controls.Add(Me.rbInbreeding0)
        Me.gbMitesInput.Controls.Add(Me.rbInbreeding100)
        Me.gbMitesInput.Controls.Add(Me.rbInbreedingReal)
        Me.gbMitesInput.Controls.Add(Me.txtPathogenityRandomize)
        Me.gbMitesInput.Controls.Add(Me.txtPathogenityAverInput)
        Me.gbMitesInput.Controls.Add(Me.txtReprRateRandomize)
        Me.gbMitesInput.Controls.Add(Me.txtMitesInitialNoRandomize)
        Me.gbMitesInput.Controls.Add(Me.txtReprCyclesRandomize)
        Me.gbMitesInput.Controls.Add(Me.txtReproductiveRateAverInput)
        Me.gbMitesInput.Controls.Add(Me.Label14)
        Me.gbMitesInput.Controls.Add(Me.txtMitesInitialNo)
        Me.gbMitesInput.Controls.Add(Me.txtReproductiveCyclesAverInput)
        Me.gbMitesInput.Controls.Add(Me.Label18)
        Me.gbMitesInput.Controls.Add(Me.Label23)
        Me.gbMitesInput.Controls.Add(Me.Label32)
        Me.gbMitesInput.Controls.Add(Me.Label15)
        Me.gbMitesInput.Controls.Add(Me.Label17)
        Me.gbMitesInput.Controls.Add(Me.Label21)
        Me.gbMitesInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbMitesInput.ForeColor = System.Drawing.Color.White
        Me.gbMitesInput.Location = New System.Drawing.Point(661, 13)
        Me.gbMitesInput.Name = "gbMitesInput"
        Me.gbMitesInput.Size = New System.Drawing.Size(248, 246)
        Me.gbMitesInput.TabIndex = 14
        Me.gbMitesInput.TabStop = False
        Me.gbMitesInput.Text = "Mites - input form"
        '
        'rbInbreeding0
        '
        Me.rbInbreeding0.AutoSize = True
        Me.rbInbreeding0.Location = New System.Drawing.Point(9, 193)
        Me.rbInbreeding0.Name = "rbInbreeding0"
        Me.rbInbreeding0.Size = New System.Drawing.Size(51, 20)
        Me.rbInbreeding0.TabIndex = 11
        Me.rbInbreeding0.Text = "0 %"
        Me.ToolTip1.SetToolTip(Me.rbInbreeding0, "All cells are multiply infested")
        Me.rbInbreeding0.UseVisualStyleBackColor = True
        '
        'rbInbreeding100
        '
        Me.rbInbreeding100.AutoSize = True
        Me.rbInbreeding100.Location = New System.Drawing.Point(81, 193)
        Me.rbInbreeding100.Name = "rbInbreeding100"
        Me.rbInbreeding100.Size = New System.Drawing.Size(67, 20)
        Me.rbInbreeding100.TabIndex = 11
        Me.rbInbreeding100.Text = "100 %"
        Me.ToolTip1.SetToolTip(Me.rbInbreeding100, "All broodcells are infested by a single mite.")
        Me.rbInbreeding100.UseVisualStyleBackColor = True
        '
        'rbInbreedingReal
        '
        Me.rbInbreedingReal.AutoSize = True
        Me.rbInbreedingReal.Checked = True
        Me.rbInbreedingReal.Location = New System.Drawing.Point(9, 218)
        Me.rbInbreedingReal.Name = "rbInbreedingReal"
        Me.rbInbreedingReal.Size = New System.Drawing.Size(124, 20)
        Me.rbInbreedingReal.TabIndex = 11
        Me.rbInbreedingReal.TabStop = True
        Me.rbInbreedingReal.Text = "Real statistics"
        Me.ToolTip1.SetToolTip(Me.rbInbreedingReal, "Inbreading takes part in cells with a single mite. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In multiple infected broodcells mites" & _
        " interbreed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Number of multiple infected broodcells depends " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on mite to " & _
        "broodcells ratio.")
        Me.rbInbreedingReal.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(160, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 26)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Randomize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      %"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 177)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Level of inbreeding:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Pathogenity"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Repr. cycles"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 118)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Reprod. rate"
        '
        'gbTreatment
        '
        Me.gbTreatment.BackColor = System.Drawing.Color.LightSkyBlue
        Me.gbTreatment.Controls.Add(Me.ChbTreatment3)
        Me.gbTreatment.Controls.Add(Me.ChbTreatment2)
        Me.gbTreatment.Controls.Add(Me.ChbTreatment1)
        Me.gbTreatment.Controls.Add(Me.ChbTreatment0)
        Me.gbTreatment.Controls.Add(Me.Label27)
        Me.gbTreatment.Controls.Add(Me.Label30)
        Me.gbTreatment.Controls.Add(Me.Label29)
        Me.gbTreatment.Controls.Add(Me.Label24)
        Me.gbTreatment.Controls.Add(Me.Label28)
        Me.gbTreatment.Controls.Add(Me.txtTreatment0Efficiency)
        Me.gbTreatment.Controls.Add(Me.txtTreatment3Efficiency)
        Me.gbTreatment.Controls.Add(Me.txtTreatment0Threshold)
        Me.gbTreatment.Controls.Add(Me.txtTreatment3Month)
        Me.gbTreatment.Controls.Add(Me.txtTreatment3Threshold)
        Me.gbTreatment.Controls.Add(Me.Label25)
        Me.gbTreatment.Controls.Add(Me.Label26)
        Me.gbTreatment.Controls.Add(Me.TextBox11)
        Me.gbTreatment.Controls.Add(Me.TextBox4)
        Me.gbTreatment.Controls.Add(Me.txtTreatment1Efficiency)
        Me.gbTreatment.Controls.Add(Me.txtTreatment2Efficiency)
        Me.gbTreatment.Controls.Add(Me.txtTreatment1Month)
        Me.gbTreatment.Controls.Add(Me.txtTreatment1Threshold)
        Me.gbTreatment.Controls.Add(Me.txtTreatment2Month)
        Me.gbTreatment.Controls.Add(Me.txtTreatment2Threshold)
        Me.gbTreatment.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbTreatment.Location = New System.Drawing.Point(383, 307)
        Me.gbTreatment.Name = "gbTreatment"
        Me.gbTreatment.Size = New System.Drawing.Size(387, 227)
        Me.gbTreatment.TabIndex = 17
        Me.gbTreatment.TabStop = False
        Me.gbTreatment.Text = "Treatment"
        '
        'ChbTreatment3
        '
        Me.ChbTreatment3.AutoSize = True
        Me.ChbTreatment3.Location = New System.Drawing.Point(39, 189)
        Me.ChbTreatment3.Name = "ChbTreatment3"
        Me.ChbTreatment3.Size = New System.Drawing.Size(15, 14)
        Me.ChbTreatment3.TabIndex = 12
        Me.ChbTreatment3.UseVisualStyleBackColor = True
        '
        'ChbTreatment2
        '
        Me.ChbTreatment2.AutoSize = True
        Me.ChbTreatment2.Location = New System.Drawing.Point(39, 159)
        Me.ChbTreatment2.Name = "ChbTreatment2"
        Me.ChbTreatment2.Size = New System.Drawing.Size(15, 14)
        Me.ChbTreatment2.TabIndex = 12
        Me.ChbTreatment2.UseVisualStyleBackColor = True
        '
        'ChbTreatment1
        '
        Me.ChbTreatment1.AutoSize = True
        Me.ChbTreatment1.Location = New System.Drawing.Point(39, 125)
        Me.ChbTreatment1.Name = "ChbTreatment1"
        Me.ChbTreatment1.Size = New System.Drawing.Size(15, 14)
        Me.ChbTreatment1.TabIndex = 12
        Me.ChbTreatment1.UseVisualStyleBackColor = True
        '
        'ChbTreatment0
        '
        Me.ChbTreatment0.AutoSize = True
        Me.ChbTreatment0.Location = New System.Drawing.Point(39, 88)
        Me.ChbTreatment0.Name = "ChbTreatment0"
        Me.ChbTreatment0.Size = New System.Drawing.Size(15, 14)
        Me.ChbTreatment0.TabIndex = 12
        Me.ChbTreatment0.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(239, 54)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 13)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Efficiency %"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(82, 88)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Any"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 13)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 189)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 13)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "No."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 126)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "2"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(82, 29)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(56, 49)
        Me.TextBox11.TabIndex = 3
        Me.TextBox11.Text = "Month when applied"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(166, 29)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(56, 49)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Text = "Daily mite drop threshold"
        '
        'tpGrafy1
        '
        Me.tpGrafy1.Controls.Add(Me.ChartVlevoNahore)
        Me.tpGrafy1.Controls.Add(Me.ChartVpravoNahore)
        Me.tpGrafy1.Controls.Add(Me.ChartVlevoDole)
        Me.tpGrafy1.Controls.Add(Me.ChartVpravoDole)
        Me.tpGrafy1.Location = New System.Drawing.Point(4, 22)
        Me.tpGrafy1.Name = "tpGrafy1"
        Me.tpGrafy1.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGrafy1.Size = New System.Drawing.Size(1399, 839)
        Me.tpGrafy1.TabIndex = 0
        Me.tpGrafy1.Text = "Figures 1"
        Me.tpGrafy1.UseVisualStyleBackColor = True
        '
        'tpGrafy2
        '
        Me.tpGrafy2.Controls.Add(Me.ChartColoniesRelativeChange)
        Me.tpGrafy2.Controls.Add(Me.ChartMitesRelativeChange)
        Me.tpGrafy2.Location = New System.Drawing.Point(4, 22)
        Me.tpGrafy2.Name = "tpGrafy2"
        Me.tpGrafy2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGrafy2.Size = New System.Drawing.Size(1399, 839)
        Me.tpGrafy2.TabIndex = 1
        Me.tpGrafy2.Text = "Relative changes"
        Me.tpGrafy2.UseVisualStyleBackColor = True
        '
        'ChartColoniesRelativeChange
        '
        ChartArea5.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea5.AxisX.LabelAutoFitMaxFontSize = 12
        ChartArea5.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea5.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea5.AxisX.MinorGrid.Enabled = True
        ChartArea5.AxisX.MinorGrid.Interval = 1.0R
        ChartArea5.AxisX.MinorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Years
        ChartArea5.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.AxisY.IsLabelAutoFit = False
        ChartArea5.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.AxisY.Maximum = 50.0R
        ChartArea5.AxisY.Minimum = -50.0R
        ChartArea5.AxisY.MinorGrid.Enabled = True
        ChartArea5.AxisY.MinorGrid.Interval = 10.0R
        ChartArea5.AxisY.Title = "grooming, Lethal number of mites, hor. transmission (%)"
        ChartArea5.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.AxisY2.IsLabelAutoFit = False
        ChartArea5.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.AxisY2.MajorGrid.Enabled = False
        ChartArea5.AxisY2.Title = "Colonies "
        ChartArea5.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea5.Name = "ChartArea1"
        Me.ChartColoniesRelativeChange.ChartAreas.Add(ChartArea5)
        Legend4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend4.IsTextAutoFit = False
        Legend4.Name = "Legend1"
        Me.ChartColoniesRelativeChange.Legends.Add(Legend4)
        Me.ChartColoniesRelativeChange.Location = New System.Drawing.Point(6, 8)
        Me.ChartColoniesRelativeChange.Name = "ChartColoniesRelativeChange"
        Series9.ChartArea = "ChartArea1"
        Series9.Legend = "Legend1"
        Series9.Name = "Series1"
        Me.ChartColoniesRelativeChange.Series.Add(Series9)
        Me.ChartColoniesRelativeChange.Size = New System.Drawing.Size(728, 535)
        Me.ChartColoniesRelativeChange.TabIndex = 6
        Me.ChartColoniesRelativeChange.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Title1.Name = "Title1"
        Title1.Text = "Population of colonies and relative change of colony genom"
        Me.ChartColoniesRelativeChange.Titles.Add(Title1)
        '
        'ChartMitesRelativeChange
        '
        ChartArea6.AxisX.LabelAutoFitMaxFontSize = 12
        ChartArea6.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea6.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Years
        ChartArea6.AxisX.MinorGrid.Enabled = True
        ChartArea6.AxisX.MinorGrid.Interval = 1.0R
        ChartArea6.AxisX.MinorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Years
        ChartArea6.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.AxisY.IsLabelAutoFit = False
        ChartArea6.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.AxisY.Maximum = 50.0R
        ChartArea6.AxisY.Minimum = -50.0R
        ChartArea6.AxisY.MinorGrid.Enabled = True
        ChartArea6.AxisY.MinorGrid.Interval = 10.0R
        ChartArea6.AxisY.Title = "pathogenity, reprod. rate & cycles (%)"
        ChartArea6.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.AxisY2.IsLabelAutoFit = False
        ChartArea6.AxisY2.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.AxisY2.MajorGrid.Enabled = False
        ChartArea6.AxisY2.Title = "Average summer population of mites"
        ChartArea6.AxisY2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea6.Name = "ChartArea1"
        Me.ChartMitesRelativeChange.ChartAreas.Add(ChartArea6)
        Legend5.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Legend5.IsTextAutoFit = False
        Legend5.Name = "Legend1"
        Me.ChartMitesRelativeChange.Legends.Add(Legend5)
        Me.ChartMitesRelativeChange.Location = New System.Drawing.Point(724, 3)
        Me.ChartMitesRelativeChange.Name = "ChartMitesRelativeChange"
        Series10.ChartArea = "ChartArea1"
        Series10.Legend = "Legend1"
        Series10.Name = "Series1"
        Me.ChartMitesRelativeChange.Series.Add(Series10)
        Me.ChartMitesRelativeChange.Size = New System.Drawing.Size(679, 535)
        Me.ChartMitesRelativeChange.TabIndex = 5
        Me.ChartMitesRelativeChange.Text = "Chart5"
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Title3.Name = "Title1"
        Title3.Text = "Population of mites and relative change of mite genom"
        Me.ChartMitesRelativeChange.Titles.Add(Title3)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.UseAnimation = False
        Me.ToolTip1.UseFading = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuItemFile, Me.Start_StopToolStripMenuItem, Me.UsersGuideToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1428, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MnuItemFile
        '
        Me.MnuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem})
        Me.MnuItemFile.Name = "MnuItemFile"
        Me.MnuItemFile.Size = New System.Drawing.Size(37, 20)
        Me.MnuItemFile.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'Start_StopToolStripMenuItem
        '
        Me.Start_StopToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.Start_StopToolStripMenuItem.Name = "Start_StopToolStripMenuItem"
        Me.Start_StopToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.Start_StopToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.Start_StopToolStripMenuItem.Text = "Start"
        '
        'UsersGuideToolStripMenuItem
        '
        Me.UsersGuideToolStripMenuItem.Name = "UsersGuideToolStripMenuItem"
        Me.UsersGuideToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.UsersGuideToolStripMenuItem.Text = "User's Guide"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Orange
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(186, 24)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(56, 31)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "Average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  values"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Orange
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(255, 24)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(65, 31)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Text = "Randomize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       %"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(95, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 26)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  values"
        '
        'txtColonyReprodAround
        '
        Me.txtColonyReprodAround.ConvertNaNToZero = True
        Me.txtColonyReprodAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColonyReprodAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColonyReprodAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtColonyReprodAround.Location = New System.Drawing.Point(134, 148)
        Me.txtColonyReprodAround.Name = "txtColonyReprodAround"
        PrintInfo1.Jednotky = ""
        PrintInfo1.Text = ""
        Me.txtColonyReprodAround.Print = PrintInfo1
        Me.txtColonyReprodAround.Size = New System.Drawing.Size(63, 22)
        Me.txtColonyReprodAround.TabIndex = 20
        Me.txtColonyReprodAround.Text = "0"
        WizardInfo1.Image = Nothing
        WizardInfo1.Text = ""
        WizardInfo1.Title = ""
        Me.txtColonyReprodAround.Wizard = WizardInfo1
        '
        'txtHorTransmissionAround
        '
        Me.txtHorTransmissionAround.ConvertNaNToZero = True
        Me.txtHorTransmissionAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtHorTransmissionAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHorTransmissionAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtHorTransmissionAround.Location = New System.Drawing.Point(134, 121)
        Me.txtHorTransmissionAround.Name = "txtHorTransmissionAround"
        PrintInfo2.Jednotky = ""
        PrintInfo2.Text = ""
        Me.txtHorTransmissionAround.Print = PrintInfo2
        Me.txtHorTransmissionAround.Size = New System.Drawing.Size(63, 22)
        Me.txtHorTransmissionAround.TabIndex = 20
        Me.txtHorTransmissionAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtHorTransmissionAround, "Daily share of mites transmitted from one colony " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to another one.")
        WizardInfo2.Image = Nothing
        WizardInfo2.Text = ""
        WizardInfo2.Title = ""
        Me.txtHorTransmissionAround.Wizard = WizardInfo2
        '
        'txtLethalNoOfMitesAround
        '
        Me.txtLethalNoOfMitesAround.ConvertNaNToZero = True
        Me.txtLethalNoOfMitesAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtLethalNoOfMitesAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLethalNoOfMitesAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtLethalNoOfMitesAround.Location = New System.Drawing.Point(134, 92)
        Me.txtLethalNoOfMitesAround.Name = "txtLethalNoOfMitesAround"
        PrintInfo3.Jednotky = ""
        PrintInfo3.Text = ""
        Me.txtLethalNoOfMitesAround.Print = PrintInfo3
        Me.txtLethalNoOfMitesAround.Size = New System.Drawing.Size(63, 22)
        Me.txtLethalNoOfMitesAround.TabIndex = krok
        Me.txtLethalNoOfMitesAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtLethalNoOfMitesAround, "When this number is reached colony dies.")
        WizardInfo3.Image = Nothing
        WizardInfo3.Text = ""
        WizardInfo3.Title = ""
        Me.txtLethalNoOfMitesAround.Wizard = WizardInfo3
        '
        'txtGroomingAround
        '
        Me.txtGroomingAround.ConvertNaNToZero = True
        Me.txtGroomingAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtGroomingAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGroomingAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtGroomingAround.Location = New System.Drawing.Point(134, 64)
        Me.txtGroomingAround.Name = "txtGroomingAround"
        PrintInfo4.Jednotky = ""
        PrintInfo4.Text = ""
        Me.txtGroomingAround.Print = PrintInfo4
        Me.txtGroomingAround.Size = New System.Drawing.Size(63, 22)
        Me.txtGroomingAround.TabIndex = 22
        Me.txtGroomingAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtGroomingAround, "Grooming is non-linear function of  number " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of mites in the colony. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See manual fo" & _
        "r details.")
        WizardInfo4.Image = Nothing
        WizardInfo4.Text = ""
        WizardInfo4.Title = ""
        Me.txtGroomingAround.Wizard = WizardInfo4
        '
        'txtPathogenityAround
        '
        Me.txtPathogenityAround.ConvertNaNToZero = True
        Me.txtPathogenityAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtPathogenityAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPathogenityAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtPathogenityAround.Location = New System.Drawing.Point(308, 123)
        Me.txtPathogenityAround.Name = "txtPathogenityAround"
        PrintInfo5.Jednotky = ""
        PrintInfo5.Text = ""
        Me.txtPathogenityAround.Print = PrintInfo5
        Me.txtPathogenityAround.Size = New System.Drawing.Size(56, 22)
        Me.txtPathogenityAround.TabIndex = 14
        Me.txtPathogenityAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPathogenityAround, "Represents harmfulness of the mite for the colony.")
        WizardInfo5.Image = Nothing
        WizardInfo5.Text = ""
        WizardInfo5.Title = ""
        Me.txtPathogenityAround.Wizard = WizardInfo5
        '
        'txtReproductiveRateAround
        '
        Me.txtReproductiveRateAround.ConvertNaNToZero = True
        Me.txtReproductiveRateAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReproductiveRateAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReproductiveRateAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtReproductiveRateAround.Location = New System.Drawing.Point(308, 94)
        Me.txtReproductiveRateAround.Name = "txtReproductiveRateAround"
        PrintInfo6.Jednotky = ""
        PrintInfo6.Text = ""
        Me.txtReproductiveRateAround.Print = PrintInfo6
        Me.txtReproductiveRateAround.Size = New System.Drawing.Size(56, 22)
        Me.txtReproductiveRateAround.TabIndex = 15
        Me.txtReproductiveRateAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtReproductiveRateAround, "Number of mated daughters per mother" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during one reproductive cycle.")
        WizardInfo6.Image = Nothing
        WizardInfo6.Text = ""
        WizardInfo6.Title = ""
        Me.txtReproductiveRateAround.Wizard = WizardInfo6
        '
        'txtMitesSeazonalAround
        '
        Me.txtMitesSeazonalAround.ConvertNaNToZero = True
        Me.txtMitesSeazonalAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesSeazonalAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesSeazonalAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtMitesSeazonalAround.Location = New System.Drawing.Point(308, 38)
        Me.txtMitesSeazonalAround.Name = "txtMitesSeazonalAround"
        PrintInfo7.Jednotky = ""
        PrintInfo7.Text = ""
        Me.txtMitesSeazonalAround.Print = PrintInfo7
        Me.txtMitesSeazonalAround.Size = New System.Drawing.Size(56, 22)
        Me.txtMitesSeazonalAround.TabIndex = 16
        Me.txtMitesSeazonalAround.Text = "0"
        WizardInfo7.Image = Nothing
        WizardInfo7.Text = ""
        WizardInfo7.Title = ""
        Me.txtMitesSeazonalAround.Wizard = WizardInfo7
        '
        'txtMiteReproductiveCyclesAround
        '
        Me.txtMiteReproductiveCyclesAround.ConvertNaNToZero = True
        Me.txtMiteReproductiveCyclesAround.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMiteReproductiveCyclesAround.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMiteReproductiveCyclesAround.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtMiteReproductiveCyclesAround.Location = New System.Drawing.Point(308, 64)
        Me.txtMiteReproductiveCyclesAround.Name = "txtMiteReproductiveCyclesAround"
        PrintInfo8.Jednotky = ""
        PrintInfo8.Text = ""
        Me.txtMiteReproductiveCyclesAround.Print = PrintInfo8
        Me.txtMiteReproductiveCyclesAround.Size = New System.Drawing.Size(56, 22)
        Me.txtMiteReproductiveCyclesAround.TabIndex = 16
        Me.txtMiteReproductiveCyclesAround.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtMiteReproductiveCyclesAround, "Number of reproductive cycles of each mother mite.")
        WizardInfo8.Image = Nothing
        WizardInfo8.Text = ""
        WizardInfo8.Title = ""
        Me.txtMiteReproductiveCyclesAround.Wizard = WizardInfo8
        '
        'txtColoniesAroundFile
        '
        Me.txtColoniesAroundFile.ConvertNaNToZero = True
        Me.txtColoniesAroundFile.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColoniesAroundFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColoniesAroundFile.KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!"
        Me.txtColoniesAroundFile.Location = New System.Drawing.Point(76, 185)
        Me.txtColoniesAroundFile.Name = "txtColoniesAroundFile"
        PrintInfo9.Jednotky = ""
        PrintInfo9.Text = ""
        Me.txtColoniesAroundFile.Print = PrintInfo9
        Me.txtColoniesAroundFile.Size = New System.Drawing.Size(310, 22)
        Me.txtColoniesAroundFile.TabIndex = 9
        Me.txtColoniesAroundFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        WizardInfo9.Image = Nothing
        WizardInfo9.Text = ""
        WizardInfo9.Title = ""
        Me.txtColoniesAroundFile.Wizard = WizardInfo9
        '
        'txtColoniesAroundNoOf
        '
        Me.txtColoniesAroundNoOf.ConvertNaNToZero = True
        Me.txtColoniesAroundNoOf.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColoniesAroundNoOf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColoniesAroundNoOf.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtColoniesAroundNoOf.Location = New System.Drawing.Point(134, 38)
        Me.txtColoniesAroundNoOf.Name = "txtColoniesAroundNoOf"
        PrintInfo10.Jednotky = ""
        PrintInfo10.Text = ""
        Me.txtColoniesAroundNoOf.Print = PrintInfo10
        Me.txtColoniesAroundNoOf.Size = New System.Drawing.Size(63, 22)
        Me.txtColoniesAroundNoOf.TabIndex = 9
        Me.txtColoniesAroundNoOf.Text = "0"
        WizardInfo10.Image = Nothing
        WizardInfo10.Text = ""
        WizardInfo10.Title = ""
        Me.txtColoniesAroundNoOf.Wizard = WizardInfo10
        '
        'txtKomentar
        '
        Me.txtKomentar.BackColor = System.Drawing.SystemColors.Window
        Me.txtKomentar.ConvertNaNToZero = True
        Me.txtKomentar.EntryType = Bratemex.MyControls.TextBox.enEntryType.enString
        Me.txtKomentar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKomentar.KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!"
        Me.txtKomentar.Location = New System.Drawing.Point(383, 568)
        Me.txtKomentar.Multiline = True
        Me.txtKomentar.Name = "txtKomentar"
        PrintInfo11.Jednotky = ""
        PrintInfo11.Text = ""
        Me.txtKomentar.Print = PrintInfo11
        Me.txtKomentar.Size = New System.Drawing.Size(876, 162)
        Me.txtKomentar.TabIndex = 3
        WizardInfo11.Image = Nothing
        WizardInfo11.Text = ""
        WizardInfo11.Title = ""
        Me.txtKomentar.Wizard = WizardInfo11
        '
        'txtReinvasion
        '
        Me.txtReinvasion.ConvertNaNToZero = True
        Me.txtReinvasion.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReinvasion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReinvasion.KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!"
        Me.txtReinvasion.Location = New System.Drawing.Point(574, 272)
        Me.txtReinvasion.Name = "txtReinvasion"
        PrintInfo12.Jednotky = ""
        PrintInfo12.Text = ""
        Me.txtReinvasion.Print = PrintInfo12
        Me.txtReinvasion.Size = New System.Drawing.Size(37, 22)
        Me.txtReinvasion.TabIndex = 19
        Me.txtReinvasion.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtReinvasion, "Share of mites transmitted from dead colony " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to remaining colonies." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        WizardInfo12.Image = Nothing
        WizardInfo12.Text = ""
        WizardInfo12.Title = ""
        Me.txtReinvasion.Wizard = WizardInfo12
        '
        'txtColonyReprodAver
        '
        Me.txtColonyReprodAver.ConvertNaNToZero = True
        Me.txtColonyReprodAver.Enabled = False
        Me.txtColonyReprodAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColonyReprodAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColonyReprodAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtColonyReprodAver.Location = New System.Drawing.Point(147, 135)
        Me.txtColonyReprodAver.Name = "txtColonyReprodAver"
        PrintInfo13.Jednotky = ""
        PrintInfo13.Text = ""
        Me.txtColonyReprodAver.Print = PrintInfo13
        Me.txtColonyReprodAver.Size = New System.Drawing.Size(63, 22)
        Me.txtColonyReprodAver.TabIndex = 5
        WizardInfo13.Image = Nothing
        WizardInfo13.Text = ""
        WizardInfo13.Title = ""
        Me.txtColonyReprodAver.Wizard = WizardInfo13
        '
        'txtHorTransmissionAver
        '
        Me.txtHorTransmissionAver.ConvertNaNToZero = True
        Me.txtHorTransmissionAver.Enabled = False
        Me.txtHorTransmissionAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtHorTransmissionAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHorTransmissionAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtHorTransmissionAver.Location = New System.Drawing.Point(147, 108)
        Me.txtHorTransmissionAver.Name = "txtHorTransmissionAver"
        PrintInfo14.Jednotky = ""
        PrintInfo14.Text = ""
        Me.txtHorTransmissionAver.Print = PrintInfo14
        Me.txtHorTransmissionAver.Size = New System.Drawing.Size(63, 22)
        Me.txtHorTransmissionAver.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtHorTransmissionAver, "Daily share of mites transmitted from one colony " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to another one.")
        WizardInfo14.Image = Nothing
        WizardInfo14.Text = ""
        WizardInfo14.Title = ""
        Me.txtHorTransmissionAver.Wizard = WizardInfo14
        '
        'txtColonyGen
        '
        Me.txtColonyGen.ConvertNaNToZero = True
        Me.txtColonyGen.Enabled = False
        Me.txtColonyGen.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColonyGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColonyGen.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtColonyGen.Location = New System.Drawing.Point(91, 213)
        Me.txtColonyGen.Name = "txtColonyGen"
        PrintInfo15.Jednotky = ""
        PrintInfo15.Text = ""
        Me.txtColonyGen.Print = PrintInfo15
        Me.txtColonyGen.Size = New System.Drawing.Size(63, 22)
        Me.txtColonyGen.TabIndex = 3
        WizardInfo15.Image = Nothing
        WizardInfo15.Text = ""
        WizardInfo15.Title = ""
        Me.txtColonyGen.Wizard = WizardInfo15
        '
        'txtDied
        '
        Me.txtDied.ConvertNaNToZero = True
        Me.txtDied.Enabled = False
        Me.txtDied.EntryType = Bratemex.MyControls.TextBox.enEntryType.enString
        Me.txtDied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDied.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtDied.Location = New System.Drawing.Point(50, 166)
        Me.txtDied.Name = "txtDied"
        PrintInfo16.Jednotky = ""
        PrintInfo16.Text = ""
        Me.txtDied.Print = PrintInfo16
        Me.txtDied.Size = New System.Drawing.Size(160, 22)
        Me.txtDied.TabIndex = 3
        Me.txtDied.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtDied, "Total number of colonies, that died " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "due to the lack of resources and due t" & _
        "o low health.")
        WizardInfo16.Image = Nothing
        WizardInfo16.Text = ""
        WizardInfo16.Title = ""
        Me.txtDied.Wizard = WizardInfo16
        '
        'txtColonies_count
        '
        Me.txtColonies_count.ConvertNaNToZero = True
        Me.txtColonies_count.Enabled = False
        Me.txtColonies_count.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColonies_count.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColonies_count.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtColonies_count.Location = New System.Drawing.Point(198, 22)
        Me.txtColonies_count.Name = "txtColonies_count"
        PrintInfo17.Jednotky = ""
        PrintInfo17.Text = ""
        Me.txtColonies_count.Print = PrintInfo17
        Me.txtColonies_count.Size = New System.Drawing.Size(55, 22)
        Me.txtColonies_count.TabIndex = 3
        WizardInfo17.Image = Nothing
        WizardInfo17.Text = ""
        WizardInfo17.Title = ""
        Me.txtColonies_count.Wizard = WizardInfo17
        '
        'txtLethalNoOfMitesAver
        '
        Me.txtLethalNoOfMitesAver.ConvertNaNToZero = True
        Me.txtLethalNoOfMitesAver.Enabled = False
        Me.txtLethalNoOfMitesAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtLethalNoOfMitesAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLethalNoOfMitesAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtLethalNoOfMitesAver.Location = New System.Drawing.Point(147, 81)
        Me.txtLethalNoOfMitesAver.Name = "txtLethalNoOfMitesAver"
        PrintInfo18.Jednotky = ""
        PrintInfo18.Text = ""
        Me.txtLethalNoOfMitesAver.Print = PrintInfo18
        Me.txtLethalNoOfMitesAver.Size = New System.Drawing.Size(63, 22)
        Me.txtLethalNoOfMitesAver.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtLethalNoOfMitesAver, "When this number is reached colony dies.")
        WizardInfo18.Image = Nothing
        WizardInfo18.Text = ""
        WizardInfo18.Title = ""
        Me.txtLethalNoOfMitesAver.Wizard = WizardInfo18
        '
        'txtGroomingAver
        '
        Me.txtGroomingAver.ConvertNaNToZero = True
        Me.txtGroomingAver.Enabled = False
        Me.txtGroomingAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtGroomingAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGroomingAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtGroomingAver.Location = New System.Drawing.Point(147, 54)
        Me.txtGroomingAver.Name = "txtGroomingAver"
        PrintInfo19.Jednotky = ""
        PrintInfo19.Text = ""
        Me.txtGroomingAver.Print = PrintInfo19
        Me.txtGroomingAver.Size = New System.Drawing.Size(63, 22)
        Me.txtGroomingAver.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtGroomingAver, "Grooming is non-linear function of  number " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of mites in the colony. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See manual fo" & _
        "r details.")
        WizardInfo19.Image = Nothing
        WizardInfo19.Text = ""
        WizardInfo19.Title = ""
        Me.txtGroomingAver.Wizard = WizardInfo19
        '
        'txtNoOfYears
        '
        Me.txtNoOfYears.ConvertNaNToZero = True
        Me.txtNoOfYears.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtNoOfYears.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNoOfYears.KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!"
        Me.txtNoOfYears.Location = New System.Drawing.Point(802, 269)
        Me.txtNoOfYears.Name = "txtNoOfYears"
        PrintInfo20.Jednotky = ""
        PrintInfo20.Text = ""
        Me.txtNoOfYears.Print = PrintInfo20
        Me.txtNoOfYears.Size = New System.Drawing.Size(40, 26)
        Me.txtNoOfYears.TabIndex = 3
        Me.txtNoOfYears.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtNoOfYears, "How long the model should run")
        WizardInfo20.Image = Nothing
        WizardInfo20.Text = ""
        WizardInfo20.Title = ""
        Me.txtNoOfYears.Wizard = WizardInfo20
        '
        'txtPathogenityRandomize
        '
        Me.txtPathogenityRandomize.ConvertNaNToZero = True
        Me.txtPathogenityRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtPathogenityRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPathogenityRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtPathogenityRandomize.Location = New System.Drawing.Point(178, 140)
        Me.txtPathogenityRandomize.Name = "txtPathogenityRandomize"
        PrintInfo21.Jednotky = ""
        PrintInfo21.Text = ""
        Me.txtPathogenityRandomize.Print = PrintInfo21
        Me.txtPathogenityRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtPathogenityRandomize.TabIndex = 5
        Me.txtPathogenityRandomize.Text = "50"
        WizardInfo21.Image = Nothing
        WizardInfo21.Text = ""
        WizardInfo21.Title = ""
        Me.txtPathogenityRandomize.Wizard = WizardInfo21
        '
        'txtPathogenityAverInput
        '
        Me.txtPathogenityAverInput.ConvertNaNToZero = True
        Me.txtPathogenityAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtPathogenityAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPathogenityAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtPathogenityAverInput.Location = New System.Drawing.Point(98, 141)
        Me.txtPathogenityAverInput.Name = "txtPathogenityAverInput"
        PrintInfo22.Jednotky = ""
        PrintInfo22.Text = ""
        Me.txtPathogenityAverInput.Print = PrintInfo22
        Me.txtPathogenityAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtPathogenityAverInput.TabIndex = 9
        Me.txtPathogenityAverInput.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtPathogenityAverInput, "Represents harmfulness of the mite for the colony.")
        WizardInfo22.Image = Nothing
        WizardInfo22.Text = ""
        WizardInfo22.Title = ""
        Me.txtPathogenityAverInput.Wizard = WizardInfo22
        '
        'txtReprRateRandomize
        '
        Me.txtReprRateRandomize.ConvertNaNToZero = True
        Me.txtReprRateRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReprRateRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReprRateRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtReprRateRandomize.Location = New System.Drawing.Point(178, 111)
        Me.txtReprRateRandomize.Name = "txtReprRateRandomize"
        PrintInfo23.Jednotky = ""
        PrintInfo23.Text = ""
        Me.txtReprRateRandomize.Print = PrintInfo23
        Me.txtReprRateRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtReprRateRandomize.TabIndex = 6
        Me.txtReprRateRandomize.Text = "50"
        WizardInfo23.Image = Nothing
        WizardInfo23.Text = ""
        WizardInfo23.Title = ""
        Me.txtReprRateRandomize.Wizard = WizardInfo23
        '
        'txtMitesInitialNoRandomize
        '
        Me.txtMitesInitialNoRandomize.ConvertNaNToZero = True
        Me.txtMitesInitialNoRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesInitialNoRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesInitialNoRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtMitesInitialNoRandomize.Location = New System.Drawing.Point(178, 51)
        Me.txtMitesInitialNoRandomize.Name = "txtMitesInitialNoRandomize"
        PrintInfo24.Jednotky = ""
        PrintInfo24.Text = ""
        Me.txtMitesInitialNoRandomize.Print = PrintInfo24
        Me.txtMitesInitialNoRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtMitesInitialNoRandomize.TabIndex = 7
        Me.txtMitesInitialNoRandomize.Text = "100"
        WizardInfo24.Image = Nothing
        WizardInfo24.Text = ""
        WizardInfo24.Title = ""
        Me.txtMitesInitialNoRandomize.Wizard = WizardInfo24
        '
        'txtReprCyclesRandomize
        '
        Me.txtReprCyclesRandomize.ConvertNaNToZero = True
        Me.txtReprCyclesRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReprCyclesRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReprCyclesRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtReprCyclesRandomize.Location = New System.Drawing.Point(178, 83)
        Me.txtReprCyclesRandomize.Name = "txtReprCyclesRandomize"
        PrintInfo25.Jednotky = ""
        PrintInfo25.Text = ""
        Me.txtReprCyclesRandomize.Print = PrintInfo25
        Me.txtReprCyclesRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtReprCyclesRandomize.TabIndex = 7
        Me.txtReprCyclesRandomize.Text = "50"
        WizardInfo25.Image = Nothing
        WizardInfo25.Text = ""
        WizardInfo25.Title = ""
        Me.txtReprCyclesRandomize.Wizard = WizardInfo25
        '
        'txtReproductiveRateAverInput
        '
        Me.txtReproductiveRateAverInput.ConvertNaNToZero = True
        Me.txtReproductiveRateAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReproductiveRateAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReproductiveRateAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtReproductiveRateAverInput.Location = New System.Drawing.Point(98, 113)
        Me.txtReproductiveRateAverInput.Name = "txtReproductiveRateAverInput"
        PrintInfo26.Jednotky = ""
        PrintInfo26.Text = ""
        Me.txtReproductiveRateAverInput.Print = PrintInfo26
        Me.txtReproductiveRateAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtReproductiveRateAverInput.TabIndex = 9
        Me.txtReproductiveRateAverInput.Text = "0,9"
        Me.ToolTip1.SetToolTip(Me.txtReproductiveRateAverInput, "Number of mated daughters per mother" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during one reproductive cycle.")
        WizardInfo26.Image = Nothing
        WizardInfo26.Text = ""
        WizardInfo26.Title = ""
        Me.txtReproductiveRateAverInput.Wizard = WizardInfo26
        '
        'txtMitesInitialNo
        '
        Me.txtMitesInitialNo.ConvertNaNToZero = True
        Me.txtMitesInitialNo.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesInitialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesInitialNo.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtMitesInitialNo.Location = New System.Drawing.Point(98, 51)
        Me.txtMitesInitialNo.Name = "txtMitesInitialNo"
        PrintInfo27.Jednotky = ""
        PrintInfo27.Text = ""
        Me.txtMitesInitialNo.Print = PrintInfo27
        Me.txtMitesInitialNo.Size = New System.Drawing.Size(56, 22)
        Me.txtMitesInitialNo.TabIndex = 3
        Me.txtMitesInitialNo.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtMitesInitialNo, "Initial population in a colony.")
        WizardInfo27.Image = Nothing
        WizardInfo27.Text = ""
        WizardInfo27.Title = ""
        Me.txtMitesInitialNo.Wizard = WizardInfo27
        '
        'txtReproductiveCyclesAverInput
        '
        Me.txtReproductiveCyclesAverInput.ConvertNaNToZero = True
        Me.txtReproductiveCyclesAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReproductiveCyclesAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReproductiveCyclesAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtReproductiveCyclesAverInput.Location = New System.Drawing.Point(98, 83)
        Me.txtReproductiveCyclesAverInput.Name = "txtReproductiveCyclesAverInput"
        PrintInfo28.Jednotky = ""
        PrintInfo28.Text = ""
        Me.txtReproductiveCyclesAverInput.Print = PrintInfo28
        Me.txtReproductiveCyclesAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtReproductiveCyclesAverInput.TabIndex = 10
        Me.txtReproductiveCyclesAverInput.Text = "2"
        Me.ToolTip1.SetToolTip(Me.txtReproductiveCyclesAverInput, "Number of reproductive cycles of each mother mite.")
        WizardInfo28.Image = Nothing
        WizardInfo28.Text = ""
        WizardInfo28.Title = ""
        Me.txtReproductiveCyclesAverInput.Wizard = WizardInfo28
        '
        'txtPathogenityAver
        '
        Me.txtPathogenityAver.ConvertNaNToZero = True
        Me.txtPathogenityAver.Enabled = False
        Me.txtPathogenityAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtPathogenityAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPathogenityAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtPathogenityAver.Location = New System.Drawing.Point(90, 143)
        Me.txtPathogenityAver.Name = "txtPathogenityAver"
        PrintInfo29.Jednotky = ""
        PrintInfo29.Text = ""
        Me.txtPathogenityAver.Print = PrintInfo29
        Me.txtPathogenityAver.Size = New System.Drawing.Size(56, 22)
        Me.txtPathogenityAver.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtPathogenityAver, "Represents harmfulness of the mite for the colony.")
        WizardInfo29.Image = Nothing
        WizardInfo29.Text = ""
        WizardInfo29.Title = ""
        Me.txtPathogenityAver.Wizard = WizardInfo29
        '
        'txtReproductiveRateAver
        '
        Me.txtReproductiveRateAver.ConvertNaNToZero = True
        Me.txtReproductiveRateAver.Enabled = False
        Me.txtReproductiveRateAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtReproductiveRateAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtReproductiveRateAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtReproductiveRateAver.Location = New System.Drawing.Point(90, 114)
        Me.txtReproductiveRateAver.Name = "txtReproductiveRateAver"
        PrintInfo30.Jednotky = ""
        PrintInfo30.Text = ""
        Me.txtReproductiveRateAver.Print = PrintInfo30
        Me.txtReproductiveRateAver.Size = New System.Drawing.Size(56, 22)
        Me.txtReproductiveRateAver.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtReproductiveRateAver, "Number of mated daughters per mother" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during one reproductive cycle.")
        WizardInfo30.Image = Nothing
        WizardInfo30.Text = ""
        WizardInfo30.Title = ""
        Me.txtReproductiveRateAver.Wizard = WizardInfo30
        '
        'txtMitesSeazonalAver
        '
        Me.txtMitesSeazonalAver.ConvertNaNToZero = True
        Me.txtMitesSeazonalAver.Enabled = False
        Me.txtMitesSeazonalAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesSeazonalAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesSeazonalAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtMitesSeazonalAver.Location = New System.Drawing.Point(136, 54)
        Me.txtMitesSeazonalAver.Name = "txtMitesSeazonalAver"
        PrintInfo31.Jednotky = ""
        PrintInfo31.Text = ""
        Me.txtMitesSeazonalAver.Print = PrintInfo31
        Me.txtMitesSeazonalAver.Size = New System.Drawing.Size(56, 22)
        Me.txtMitesSeazonalAver.TabIndex = 3
        WizardInfo31.Image = Nothing
        WizardInfo31.Text = ""
        WizardInfo31.Title = ""
        Me.txtMitesSeazonalAver.Wizard = WizardInfo31
        '
        'txtMitesAver
        '
        Me.txtMitesAver.ConvertNaNToZero = True
        Me.txtMitesAver.Enabled = False
        Me.txtMitesAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtMitesAver.Location = New System.Drawing.Point(36, 29)
        Me.txtMitesAver.Name = "txtMitesAver"
        PrintInfo32.Jednotky = ""
        PrintInfo32.Text = ""
        Me.txtMitesAver.Print = PrintInfo32
        Me.txtMitesAver.Size = New System.Drawing.Size(56, 22)
        Me.txtMitesAver.TabIndex = 3
        WizardInfo32.Image = Nothing
        WizardInfo32.Text = ""
        WizardInfo32.Title = ""
        Me.txtMitesAver.Wizard = WizardInfo32
        '
        'txtMiteReproductiveCyclesAver
        '
        Me.txtMiteReproductiveCyclesAver.ConvertNaNToZero = True
        Me.txtMiteReproductiveCyclesAver.Enabled = False
        Me.txtMiteReproductiveCyclesAver.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMiteReproductiveCyclesAver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMiteReproductiveCyclesAver.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtMiteReproductiveCyclesAver.Location = New System.Drawing.Point(90, 84)
        Me.txtMiteReproductiveCyclesAver.Name = "txtMiteReproductiveCyclesAver"
        PrintInfo33.Jednotky = ""
        PrintInfo33.Text = ""
        Me.txtMiteReproductiveCyclesAver.Print = PrintInfo33
        Me.txtMiteReproductiveCyclesAver.Size = New System.Drawing.Size(56, 22)
        Me.txtMiteReproductiveCyclesAver.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtMiteReproductiveCyclesAver, "Number of reproductive cycles of each mother mite.")
        WizardInfo33.Image = Nothing
        WizardInfo33.Text = ""
        WizardInfo33.Title = ""
        Me.txtMiteReproductiveCyclesAver.Wizard = WizardInfo33
        '
        'txtMitesGeneration
        '
        Me.txtMitesGeneration.ConvertNaNToZero = True
        Me.txtMitesGeneration.Enabled = False
        Me.txtMitesGeneration.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtMitesGeneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMitesGeneration.KeyPressMessageIfNotEnabled = "The value can not be changed, it is determined by the calculation!"
        Me.txtMitesGeneration.Location = New System.Drawing.Point(90, 199)
        Me.txtMitesGeneration.Name = "txtMitesGeneration"
        PrintInfo34.Jednotky = ""
        PrintInfo34.Text = ""
        Me.txtMitesGeneration.Print = PrintInfo34
        Me.txtMitesGeneration.Size = New System.Drawing.Size(56, 22)
        Me.txtMitesGeneration.TabIndex = 3
        WizardInfo34.Image = Nothing
        WizardInfo34.Text = ""
        WizardInfo34.Title = ""
        Me.txtMitesGeneration.Wizard = WizardInfo34
        '
        'txtSwarmsRandomize
        '
        Me.txtSwarmsRandomize.ConvertNaNToZero = True
        Me.txtSwarmsRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtSwarmsRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSwarmsRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtSwarmsRandomize.Location = New System.Drawing.Point(266, 137)
        Me.txtSwarmsRandomize.Name = "txtSwarmsRandomize"
        PrintInfo35.Jednotky = ""
        PrintInfo35.Text = ""
        Me.txtSwarmsRandomize.Print = PrintInfo35
        Me.txtSwarmsRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtSwarmsRandomize.TabIndex = 5
        Me.txtSwarmsRandomize.Text = "100"
        WizardInfo35.Image = Nothing
        WizardInfo35.Text = ""
        WizardInfo35.Title = ""
        Me.txtSwarmsRandomize.Wizard = WizardInfo35
        '
        'txtHorTransmitionRandomize
        '
        Me.txtHorTransmitionRandomize.ConvertNaNToZero = True
        Me.txtHorTransmitionRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtHorTransmitionRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHorTransmitionRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtHorTransmitionRandomize.Location = New System.Drawing.Point(267, 111)
        Me.txtHorTransmitionRandomize.Name = "txtHorTransmitionRandomize"
        PrintInfo36.Jednotky = ""
        PrintInfo36.Text = ""
        Me.txtHorTransmitionRandomize.Print = PrintInfo36
        Me.txtHorTransmitionRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtHorTransmitionRandomize.TabIndex = 5
        Me.txtHorTransmitionRandomize.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtHorTransmitionRandomize, "Initial value is randomly changed by this percentage. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The change can be positive or n" & _
        "egative.")
        WizardInfo36.Image = Nothing
        WizardInfo36.Text = ""
        WizardInfo36.Title = ""
        Me.txtHorTransmitionRandomize.Wizard = WizardInfo36
        '
        'txtLethalNoOfMitesRandomize
        '
        Me.txtLethalNoOfMitesRandomize.ConvertNaNToZero = True
        Me.txtLethalNoOfMitesRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtLethalNoOfMitesRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLethalNoOfMitesRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtLethalNoOfMitesRandomize.Location = New System.Drawing.Point(267, 82)
        Me.txtLethalNoOfMitesRandomize.Name = "txtLethalNoOfMitesRandomize"
        PrintInfo37.Jednotky = ""
        PrintInfo37.Text = ""
        Me.txtLethalNoOfMitesRandomize.Print = PrintInfo37
        Me.txtLethalNoOfMitesRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtLethalNoOfMitesRandomize.TabIndex = 6
        Me.txtLethalNoOfMitesRandomize.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtLethalNoOfMitesRandomize, "Initial value is randomly changed by this percentage. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The change can be positive or n" & _
        "egative.")
        WizardInfo37.Image = Nothing
        WizardInfo37.Text = ""
        WizardInfo37.Title = ""
        Me.txtLethalNoOfMitesRandomize.Wizard = WizardInfo37
        '
        'txtGroomingRandomize
        '
        Me.txtGroomingRandomize.ConvertNaNToZero = True
        Me.txtGroomingRandomize.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtGroomingRandomize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGroomingRandomize.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtGroomingRandomize.Location = New System.Drawing.Point(267, 54)
        Me.txtGroomingRandomize.Name = "txtGroomingRandomize"
        PrintInfo38.Jednotky = ""
        PrintInfo38.Text = ""
        Me.txtGroomingRandomize.Print = PrintInfo38
        Me.txtGroomingRandomize.Size = New System.Drawing.Size(34, 22)
        Me.txtGroomingRandomize.TabIndex = 7
        Me.txtGroomingRandomize.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtGroomingRandomize, "Initial value is randomly changed by this percentage. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The change can be positive or n" & _
        "egative.")
        WizardInfo38.Image = Nothing
        WizardInfo38.Text = ""
        WizardInfo38.Title = ""
        Me.txtGroomingRandomize.Wizard = WizardInfo38
        '
        'txtRateOfWorstQueens
        '
        Me.txtRateOfWorstQueens.ConvertNaNToZero = True
        Me.txtRateOfWorstQueens.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtRateOfWorstQueens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRateOfWorstQueens.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtRateOfWorstQueens.Location = New System.Drawing.Point(298, 203)
        Me.txtRateOfWorstQueens.Name = "txtRateOfWorstQueens"
        PrintInfo39.Jednotky = ""
        PrintInfo39.Text = ""
        Me.txtRateOfWorstQueens.Print = PrintInfo39
        Me.txtRateOfWorstQueens.Size = New System.Drawing.Size(37, 22)
        Me.txtRateOfWorstQueens.TabIndex = 3
        Me.txtRateOfWorstQueens.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtRateOfWorstQueens, "Portion of worst colonies which is always " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "requeened in case of artifitial breed" & _
        "ing")
        WizardInfo39.Image = Nothing
        WizardInfo39.Text = ""
        WizardInfo39.Title = ""
        Me.txtRateOfWorstQueens.Wizard = WizardInfo39
        '
        'txtRateOfBestQueens
        '
        Me.txtRateOfBestQueens.ConvertNaNToZero = True
        Me.txtRateOfBestQueens.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtRateOfBestQueens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRateOfBestQueens.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtRateOfBestQueens.Location = New System.Drawing.Point(298, 175)
        Me.txtRateOfBestQueens.Name = "txtRateOfBestQueens"
        PrintInfo40.Jednotky = ""
        PrintInfo40.Text = ""
        Me.txtRateOfBestQueens.Print = PrintInfo40
        Me.txtRateOfBestQueens.Size = New System.Drawing.Size(37, 22)
        Me.txtRateOfBestQueens.TabIndex = 3
        Me.txtRateOfBestQueens.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtRateOfBestQueens, "Which portion of colonies is chosen for positive selection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(i.e. for a" & _
        "rtifitial queen rearing)")
        WizardInfo40.Image = Nothing
        WizardInfo40.Text = ""
        WizardInfo40.Title = ""
        Me.txtRateOfBestQueens.Wizard = WizardInfo40
        '
        'txtColonyReprodAverInput
        '
        Me.txtColonyReprodAverInput.ConvertNaNToZero = True
        Me.txtColonyReprodAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColonyReprodAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColonyReprodAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtColonyReprodAverInput.Location = New System.Drawing.Point(183, 136)
        Me.txtColonyReprodAverInput.Name = "txtColonyReprodAverInput"
        PrintInfo41.Jednotky = ""
        PrintInfo41.Text = ""
        Me.txtColonyReprodAverInput.Print = PrintInfo41
        Me.txtColonyReprodAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtColonyReprodAverInput.TabIndex = 3
        Me.txtColonyReprodAverInput.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtColonyReprodAverInput, "Number of swarms casted  by colony  per year.")
        WizardInfo41.Image = Nothing
        WizardInfo41.Text = ""
        WizardInfo41.Title = ""
        Me.txtColonyReprodAverInput.Wizard = WizardInfo41
        '
        'txtHorTransmissionAverInput
        '
        Me.txtHorTransmissionAverInput.ConvertNaNToZero = True
        Me.txtHorTransmissionAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtHorTransmissionAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHorTransmissionAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtHorTransmissionAverInput.Location = New System.Drawing.Point(184, 109)
        Me.txtHorTransmissionAverInput.Name = "txtHorTransmissionAverInput"
        PrintInfo42.Jednotky = ""
        PrintInfo42.Text = ""
        Me.txtHorTransmissionAverInput.Print = PrintInfo42
        Me.txtHorTransmissionAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtHorTransmissionAverInput.TabIndex = 3
        Me.txtHorTransmissionAverInput.Text = "0,2"
        Me.ToolTip1.SetToolTip(Me.txtHorTransmissionAverInput, "Daily share of mites transmitted from one colony " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to another one.")
        WizardInfo42.Image = Nothing
        WizardInfo42.Text = ""
        WizardInfo42.Title = ""
        Me.txtHorTransmissionAverInput.Wizard = WizardInfo42
        '
        'txtColoniesCountInitial
        '
        Me.txtColoniesCountInitial.ConvertNaNToZero = True
        Me.txtColoniesCountInitial.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtColoniesCountInitial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtColoniesCountInitial.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtColoniesCountInitial.Location = New System.Drawing.Point(130, krok)
        Me.txtColoniesCountInitial.Name = "txtColoniesCountInitial"
        PrintInfo43.Jednotky = ""
        PrintInfo43.Text = ""
        Me.txtColoniesCountInitial.Print = PrintInfo43
        Me.txtColoniesCountInitial.Size = New System.Drawing.Size(45, 22)
        Me.txtColoniesCountInitial.TabIndex = 3
        Me.txtColoniesCountInitial.Text = "100"
        Me.ToolTip1.SetToolTip(Me.txtColoniesCountInitial, "Initial population of colonies." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is also target population." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Population" & _
        " of colonies cannot " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be higher than this number - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "redundat colonies (s" & _
        "warms) die" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "due to lack of resources")
        WizardInfo43.Image = Nothing
        WizardInfo43.Text = ""
        WizardInfo43.Title = ""
        Me.txtColoniesCountInitial.Wizard = WizardInfo43
        '
        'txtLethalNoOfMitesAverInput
        '
        Me.txtLethalNoOfMitesAverInput.ConvertNaNToZero = True
        Me.txtLethalNoOfMitesAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtLethalNoOfMitesAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLethalNoOfMitesAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtLethalNoOfMitesAverInput.Location = New System.Drawing.Point(184, 82)
        Me.txtLethalNoOfMitesAverInput.Name = "txtLethalNoOfMitesAverInput"
        PrintInfo44.Jednotky = ""
        PrintInfo44.Text = ""
        Me.txtLethalNoOfMitesAverInput.Print = PrintInfo44
        Me.txtLethalNoOfMitesAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtLethalNoOfMitesAverInput.TabIndex = 3
        Me.txtLethalNoOfMitesAverInput.Text = "1800"
        Me.ToolTip1.SetToolTip(Me.txtLethalNoOfMitesAverInput, "When this count of mites is reached colony dies.")
        WizardInfo44.Image = Nothing
        WizardInfo44.Text = ""
        WizardInfo44.Title = ""
        Me.txtLethalNoOfMitesAverInput.Wizard = WizardInfo44
        '
        'txtGroomingAverInput
        '
        Me.txtGroomingAverInput.ConvertNaNToZero = True
        Me.txtGroomingAverInput.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtGroomingAverInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGroomingAverInput.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtGroomingAverInput.Location = New System.Drawing.Point(184, 55)
        Me.txtGroomingAverInput.Name = "txtGroomingAverInput"
        PrintInfo45.Jednotky = ""
        PrintInfo45.Text = ""
        Me.txtGroomingAverInput.Print = PrintInfo45
        Me.txtGroomingAverInput.Size = New System.Drawing.Size(56, 22)
        Me.txtGroomingAverInput.TabIndex = 3
        Me.txtGroomingAverInput.Text = "0,0028"
        Me.ToolTip1.SetToolTip(Me.txtGroomingAverInput, "Grooming is non-linear function of  number " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of mites in the colony. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See manual fo" & _
        "r details.")
        WizardInfo45.Image = Nothing
        WizardInfo45.Text = ""
        WizardInfo45.Title = ""
        Me.txtGroomingAverInput.Wizard = WizardInfo45
        '
        'txtTreatment0Efficiency
        '
        Me.txtTreatment0Efficiency.ConvertNaNToZero = True
        Me.txtTreatment0Efficiency.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment0Efficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment0Efficiency.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment0Efficiency.Location = New System.Drawing.Point(243, 83)
        Me.txtTreatment0Efficiency.Name = "txtTreatment0Efficiency"
        PrintInfo46.Jednotky = ""
        PrintInfo46.Text = ""
        Me.txtTreatment0Efficiency.Print = PrintInfo46
        Me.txtTreatment0Efficiency.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment0Efficiency.TabIndex = 9
        Me.txtTreatment0Efficiency.Text = "98"
        WizardInfo46.Image = Nothing
        WizardInfo46.Text = ""
        WizardInfo46.Title = ""
        Me.txtTreatment0Efficiency.Wizard = WizardInfo46
        '
        'txtTreatment3Efficiency
        '
        Me.txtTreatment3Efficiency.ConvertNaNToZero = True
        Me.txtTreatment3Efficiency.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment3Efficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment3Efficiency.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment3Efficiency.Location = New System.Drawing.Point(242, 184)
        Me.txtTreatment3Efficiency.Name = "txtTreatment3Efficiency"
        PrintInfo47.Jednotky = ""
        PrintInfo47.Text = ""
        Me.txtTreatment3Efficiency.Print = PrintInfo47
        Me.txtTreatment3Efficiency.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment3Efficiency.TabIndex = 9
        Me.txtTreatment3Efficiency.Text = "98"
        Me.ToolTip1.SetToolTip(Me.txtTreatment3Efficiency, "Percentage of mites removed from colony.")
        WizardInfo47.Image = Nothing
        WizardInfo47.Text = ""
        WizardInfo47.Title = ""
        Me.txtTreatment3Efficiency.Wizard = WizardInfo47
        '
        'txtTreatment0Threshold
        '
        Me.txtTreatment0Threshold.ConvertNaNToZero = True
        Me.txtTreatment0Threshold.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment0Threshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment0Threshold.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment0Threshold.Location = New System.Drawing.Point(167, 83)
        Me.txtTreatment0Threshold.Name = "txtTreatment0Threshold"
        PrintInfo48.Jednotky = ""
        PrintInfo48.Text = ""
        Me.txtTreatment0Threshold.Print = PrintInfo48
        Me.txtTreatment0Threshold.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment0Threshold.TabIndex = 9
        Me.txtTreatment0Threshold.Text = "15"
        WizardInfo48.Image = Nothing
        WizardInfo48.Text = ""
        WizardInfo48.Title = ""
        Me.txtTreatment0Threshold.Wizard = WizardInfo48
        '
        'txtTreatment3Month
        '
        Me.txtTreatment3Month.ConvertNaNToZero = True
        Me.txtTreatment3Month.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment3Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment3Month.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment3Month.Location = New System.Drawing.Point(82, 184)
        Me.txtTreatment3Month.Name = "txtTreatment3Month"
        PrintInfo49.Jednotky = ""
        PrintInfo49.Text = ""
        Me.txtTreatment3Month.Print = PrintInfo49
        Me.txtTreatment3Month.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment3Month.TabIndex = 9
        Me.txtTreatment3Month.Text = "11"
        WizardInfo49.Image = Nothing
        WizardInfo49.Text = ""
        WizardInfo49.Title = ""
        Me.txtTreatment3Month.Wizard = WizardInfo49
        '
        'txtTreatment3Threshold
        '
        Me.txtTreatment3Threshold.ConvertNaNToZero = True
        Me.txtTreatment3Threshold.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment3Threshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment3Threshold.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment3Threshold.Location = New System.Drawing.Point(166, 184)
        Me.txtTreatment3Threshold.Name = "txtTreatment3Threshold"
        PrintInfo50.Jednotky = ""
        PrintInfo50.Text = ""
        Me.txtTreatment3Threshold.Print = PrintInfo50
        Me.txtTreatment3Threshold.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment3Threshold.TabIndex = 9
        Me.txtTreatment3Threshold.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTreatment3Threshold, "Treatment is applied only when " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this threashold was reached.")
        WizardInfo50.Image = Nothing
        WizardInfo50.Text = ""
        WizardInfo50.Title = ""
        Me.txtTreatment3Threshold.Wizard = WizardInfo50
        '
        'txtTreatment1Efficiency
        '
        Me.txtTreatment1Efficiency.ConvertNaNToZero = True
        Me.txtTreatment1Efficiency.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment1Efficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment1Efficiency.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment1Efficiency.Location = New System.Drawing.Point(242, 121)
        Me.txtTreatment1Efficiency.Name = "txtTreatment1Efficiency"
        PrintInfo51.Jednotky = ""
        PrintInfo51.Text = ""
        Me.txtTreatment1Efficiency.Print = PrintInfo51
        Me.txtTreatment1Efficiency.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment1Efficiency.TabIndex = 3
        Me.txtTreatment1Efficiency.Text = "60"
        Me.ToolTip1.SetToolTip(Me.txtTreatment1Efficiency, "Percentage of mites removed from colony.")
        WizardInfo51.Image = Nothing
        WizardInfo51.Text = ""
        WizardInfo51.Title = ""
        Me.txtTreatment1Efficiency.Wizard = WizardInfo51
        '
        'txtTreatment2Efficiency
        '
        Me.txtTreatment2Efficiency.ConvertNaNToZero = True
        Me.txtTreatment2Efficiency.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment2Efficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment2Efficiency.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment2Efficiency.Location = New System.Drawing.Point(242, 154)
        Me.txtTreatment2Efficiency.Name = "txtTreatment2Efficiency"
        PrintInfo52.Jednotky = ""
        PrintInfo52.Text = ""
        Me.txtTreatment2Efficiency.Print = PrintInfo52
        Me.txtTreatment2Efficiency.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment2Efficiency.TabIndex = 10
        Me.txtTreatment2Efficiency.Text = "60"
        Me.ToolTip1.SetToolTip(Me.txtTreatment2Efficiency, "Percentage of mites removed from colony.")
        WizardInfo52.Image = Nothing
        WizardInfo52.Text = ""
        WizardInfo52.Title = ""
        Me.txtTreatment2Efficiency.Wizard = WizardInfo52
        '
        'txtTreatment1Month
        '
        Me.txtTreatment1Month.ConvertNaNToZero = True
        Me.txtTreatment1Month.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment1Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment1Month.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment1Month.Location = New System.Drawing.Point(82, 121)
        Me.txtTreatment1Month.Name = "txtTreatment1Month"
        PrintInfo53.Jednotky = ""
        PrintInfo53.Text = ""
        Me.txtTreatment1Month.Print = PrintInfo53
        Me.txtTreatment1Month.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment1Month.TabIndex = 3
        Me.txtTreatment1Month.Text = "3"
        WizardInfo53.Image = Nothing
        WizardInfo53.Text = ""
        WizardInfo53.Title = ""
        Me.txtTreatment1Month.Wizard = WizardInfo53
        '
        'txtTreatment1Threshold
        '
        Me.txtTreatment1Threshold.ConvertNaNToZero = True
        Me.txtTreatment1Threshold.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment1Threshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment1Threshold.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment1Threshold.Location = New System.Drawing.Point(166, 121)
        Me.txtTreatment1Threshold.Name = "txtTreatment1Threshold"
        PrintInfo54.Jednotky = ""
        PrintInfo54.Text = ""
        Me.txtTreatment1Threshold.Print = PrintInfo54
        Me.txtTreatment1Threshold.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment1Threshold.TabIndex = 3
        Me.txtTreatment1Threshold.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtTreatment1Threshold, "Treatment is applied only when " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this threashold was reached.")
        WizardInfo54.Image = Nothing
        WizardInfo54.Text = ""
        WizardInfo54.Title = ""
        Me.txtTreatment1Threshold.Wizard = WizardInfo54
        '
        'txtTreatment2Month
        '
        Me.txtTreatment2Month.ConvertNaNToZero = True
        Me.txtTreatment2Month.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment2Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment2Month.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment2Month.Location = New System.Drawing.Point(82, 154)
        Me.txtTreatment2Month.Name = "txtTreatment2Month"
        PrintInfo55.Jednotky = ""
        PrintInfo55.Text = ""
        Me.txtTreatment2Month.Print = PrintInfo55
        Me.txtTreatment2Month.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment2Month.TabIndex = 10
        Me.txtTreatment2Month.Text = "6"
        WizardInfo55.Image = Nothing
        WizardInfo55.Text = ""
        WizardInfo55.Title = ""
        Me.txtTreatment2Month.Wizard = WizardInfo55
        '
        'txtTreatment2Threshold
        '
        Me.txtTreatment2Threshold.ConvertNaNToZero = True
        Me.txtTreatment2Threshold.EntryType = Bratemex.MyControls.TextBox.enEntryType.enOnlyIntegers
        Me.txtTreatment2Threshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTreatment2Threshold.KeyPressMessageIfNotEnabled = "The value can not be changed during calculation!"
        Me.txtTreatment2Threshold.Location = New System.Drawing.Point(166, 154)
        Me.txtTreatment2Threshold.Name = "txtTreatment2Threshold"
        PrintInfo56.Jednotky = ""
        PrintInfo56.Text = ""
        Me.txtTreatment2Threshold.Print = PrintInfo56
        Me.txtTreatment2Threshold.Size = New System.Drawing.Size(56, 22)
        Me.txtTreatment2Threshold.TabIndex = 10
        Me.txtTreatment2Threshold.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtTreatment2Threshold, "Treatment is applied only when " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this threashold was reached.")
        WizardInfo56.Image = Nothing
        WizardInfo56.Text = ""
        WizardInfo56.Title = ""
        Me.txtTreatment2Threshold.Wizard = WizardInfo56
        '
        'frmApiary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1428, 882)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmApiary"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ChartVpravoNahore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartVlevoDole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartVpravoDole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartVlevoNahore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbColoniesInput.ResumeLayout(False)
        Me.gbColoniesInput.PerformLayout()
        Me.gbMitesOutput.ResumeLayout(False)
        Me.gbMitesOutput.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tpInput.ResumeLayout(False)
        Me.tpInput.PerformLayout()
        Me.gbColoniesAround.ResumeLayout(False)
        Me.gbColoniesAround.PerformLayout()
        Me.gbColoniesOutput.ResumeLayout(False)
        Me.gbColoniesOutput.PerformLayout()
        Me.gbMitesInput.ResumeLayout(False)
        Me.gbMitesInput.PerformLayout()
        Me.gbTreatment.ResumeLayout(False)
        Me.gbTreatment.PerformLayout()
        Me.tpGrafy1.ResumeLayout(False)
        Me.tpGrafy2.ResumeLayout(False)
        CType(Me.ChartColoniesRelativeChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartMitesRelativeChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
