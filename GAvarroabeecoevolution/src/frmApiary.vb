Option Explicit

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml.XPath
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Threading

Imports Bratemex._Functions
Imports Bratemex.MyFiles

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form dispose itself even when releasing the component
        ' container throws, so the window and child controls are still freed.
        Try
            ' A false disposing means the call comes from the finalizer, so the container is
            ' released only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbSelectByDailyMiteDrop As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectByFittness As System.Windows.Forms.RadioButton
    Friend WithEvents ChbTreatment3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChbTreatment2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChbTreatment1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChbTreatment0 As System.Windows.Forms.CheckBox
    Friend WithEvents rbSelectNoSelection As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents rbMatingControlled As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuItemFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its caption moves between "Start (F9)", "Stop (F9)" and "Please wait", and Start_Click and
    ''' Open_Click read a red ForeColor as results not yet saved.
    ''' </summary>
    Friend WithEvents Start_StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbSelectByTimeWithoutTreatment As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectByTreatmentDateAndDailyMiteDrop As System.Windows.Forms.RadioButton
    Friend WithEvents rbMatingOutsideApiary As System.Windows.Forms.RadioButton
    Friend WithEvents rbMatingWithinApiary As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectByDailyMiteDropGrowRate As System.Windows.Forms.RadioButton
    Friend WithEvents rbMatingInbreedingSister_Brother As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A percentage spread of the initial mite count per colony: Main multiplies txtMitesInitialNo
    ''' by 1 + sign × draw × value/100 and floors it at zero, so 100 mites, 20, a draw of 0.5 and a
    ''' positive sign give 110.
    ''' </summary>
    Friend WithEvents txtMitesInitialNoRandomize As Bratemex.MyControls.TextBox
    Friend WithEvents gbColoniesAround As System.Windows.Forms.GroupBox
    Friend WithEvents btnColoniesAroundFind As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtColoniesAroundFile As Bratemex.MyControls.TextBox
    Friend WithEvents txtColoniesAroundNoOf As Bratemex.MyControls.TextBox
    ''' <summary>
    ''' A percentage: divided by 100 for the drones around, and multiplied by txtColoniesAroundNoOf
    ''' then divided by 100 for horTransmissionSumAround, so 10 colonies at 5 give 0.5.
    ''' </summary>
    Friend WithEvents txtHorTransmissionAround As Bratemex.MyControls.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtLethalNoOfMitesAround As Bratemex.MyControls.TextBox
    Friend WithEvents txtGroomingAround As Bratemex.MyControls.TextBox
    Friend WithEvents txtPathogenityAround As Bratemex.MyControls.TextBox
    Friend WithEvents txtReproductiveRateAround As Bratemex.MyControls.TextBox
    Friend WithEvents txtMiteReproductiveCyclesAround As Bratemex.MyControls.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtMitesSeazonalAver As Bratemex.MyControls.TextBox
    Friend WithEvents txtMitesSeazonalAround As Bratemex.MyControls.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtSwarmsRandomize As Bratemex.MyControls.TextBox
    Friend WithEvents txtColonyReprodAverInput As Bratemex.MyControls.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents rbMakingSplits As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its Checked value goes to both DoBreeding and LetThemDie on every step, so switching it
    ''' changes both breeding and dying.
    ''' </summary>
    Friend WithEvents rbSwarming As System.Windows.Forms.RadioButton
    Friend WithEvents txtColonyReprodAver As Bratemex.MyControls.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' rbCopyMitesDuringSwarming_Click clears the other two swarming options by hand, so this
    ''' button stays exclusive with them whatever container holds it.
    ''' </summary>
    Friend WithEvents rbClearMitesinSwarms As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' PowerPacks line shapes draw only inside a ShapeContainer, so LineShape1 to LineShape5 must
    ''' stay children of this container.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents UsersGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtColonyReprodAround As Bratemex.MyControls.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label

    ''' <summary>
    ''' The most steps a run records: the bound of dataLine and of the arr* arrays.
    ''' </summary>
    Const NoKroku As Integer = 10000
    ''' <summary>
    ''' Days of one step of the run.
    ''' </summary>
    Public Const krok As Integer = 21

    Private MiteGen As Integer
    ''' <summary>
    ''' Reset to 0 at each run start and passed to DoBreeding on every step.
    ''' </summary>
    Private ColonyGen As Integer

    Public shortFileName As String
    Public FileImgDirectory As DirectoryInfo

    'promenne co jsou pouzity v search of colonies around, definovane tu , aby mohli byt vraceny funkci
    Dim droneAround As BeeGenome
    ''' <summary>
    ''' Main rebuilds this on each run as a female mite whose pathogenity, reproductive rate and
    ''' cycles come from the Around text boxes.
    ''' </summary>
    Dim miteAround As miteGenom
    ''' <summary>
    ''' Colonies around times their horizontal transmission percentage over 100, so it grows with
    ''' the number of colonies around.
    ''' </summary>
    Dim horTransmissionSumAround As Double

    ''' <summary>
    ''' Starts at StartDate and moves krok days after each step; the loop ends once it reaches
    ''' StartDate plus txtNoOfYears years, so one year of 365 days takes 18 steps, days 0 through
    ''' 357.
    ''' </summary>
    Public time As Date
    ''' <summary>
    ''' Taken from txtColoniesCountInitial when a run starts; a value of 0 or less leaves the colony
    ''' loop in Main unentered, so the run starts with no colonies.
    ''' </summary>
    Public InitialNoOfColonies As Integer
    Public krokNo As Integer 'pocet kroku od pocatku GA, po kazdem kroku se krokNo zvysi, tedy neni resetovano pri posunu na dalsi generaci


    Dim NoOfDeadColonies As Integer
    ''' <summary>
    ''' Main resets only the two sums at run start; the per-step counters are not reset there.
    ''' </summary>
    Dim DyingColoniesPerKrokDueMites As Integer : Dim SumOfDiedColoniesDueMites As Integer
    Dim DyingColoniesPerKrokDueHungry As Integer : Dim SumOfDiedColoniesDueHungry As Integer

    Dim CSVFileName As String


    ''' <summary>
    ''' Handed to DoBreeding on every step of Main; SortColonies takes a SelectBy like this and
    ''' shuffles the colonies for any value without its own case.
    ''' </summary>
    Private SelectBy1 As SelectBy
    Private Mating1 As Mating

    Private _file As FileInfo


End Class
