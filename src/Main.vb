Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_12Volt As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents boxResults As GroupBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents MotorClass As TextBox
    Friend WithEvents Impulse As FarPoint.Win.Input.FpDouble
    Friend WithEvents Label17 As Label
    Friend WithEvents BurnTime As FarPoint.Win.Input.FpDouble
    Friend WithEvents Label16 As Label
    Friend WithEvents AvgPressure As FarPoint.Win.Input.FpDouble
    Friend WithEvents Label15 As Label
    Friend WithEvents AvgThrust As FarPoint.Win.Input.FpDouble
    Friend WithEvents MaxPressure As FarPoint.Win.Input.FpDouble
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents MaxThrust As FarPoint.Win.Input.FpDouble
    Friend WithEvents ZGBar As ZedGraph.ZedGraphControl
    Friend WithEvents barpressure As FarPoint.Win.Input.FpDouble
    Friend WithEvents barthrust As FarPoint.Win.Input.FpDouble
    Friend WithEvents Label25 As Label
    Friend WithEvents chk_SelectedAvg As CheckBox
    Friend WithEvents ExportToClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents Timer1 As Timer

    'Store calibration values for the two inputs
    Dim ThrustSlope As Single
    Dim PressureSlope As Single

    'Store calibration y-intercepts for the two inputs
    Dim ThrustYIntercept As Single
    Dim PressureYIntercept As Single

    'Various status flags
    'Is logging started?
    Dim Logging As Boolean = False
    'Controls time between samples (in Seconds)
    Dim LogTime As Single
    'Sets LogTime variable to time between values (in Seconds)
    Dim TimeIncrement As Single = 0.005
    'Keeps track of last pressure value to prevent duplicate samples
    Dim lastPressure As Integer
    'Keeps track of last thrust value to prevent duplicate samples
    Dim lastThrust As Integer

    'Properties used when saving a file
    Public PropellantName As String = ""
    Public CaseDiameter As String = ""
    Public NozzleThroatDia As Single = 0
    Public ExitDiameter As Single = 0
    Public GrainCount As Integer = 0
    Public Notes As String = ""

    'Keeps track of total impulse
    Dim TotalImpulse As ThrustPressure
    Dim SelectedAvg As ThrustPressure
    Dim SelectedAvgStartTime As Single = 0.0
    Dim SelectedAvgEndTime As Single = 0.0

    ''' <summary>
    ''' Pound-force to newton conversion factor, so 10 lb of thrust becomes about 44.48 N. Keep this
    ''' single constant in step with any value shown in pounds, since both units are offered.
    ''' </summary>
    Public NewtonsPerPound As Single = 4.4482217 'N/Lb
    Public Metric As Boolean

    'Keeps track of whether file has been modified since save
    Dim FileDirty As Boolean

    Dim Trimmed As Boolean 'Keeps track of whether data has been trimmed
    Dim Analysed As Boolean

    Dim DoingWrasp As Boolean = False
    Public WraspInfo As WraspInfoStruc = Nothing
    'A point of the WRASP curve, and the motor data written with those points to a WRASP (.eng) file
    Public Structure TimeThrust
        Public time As Single
        Public thrust As Single
    End Structure
    Public Structure WraspInfoStruc
        Public MotorName As String
        Public Diameter As Integer
        Public Length As Integer
        Public Delays As String
        Public PropelWt As Single
        Public TotalWt As Single
        Public Manufacturer As String
        Public pts As List(Of TimeThrust)
    End Structure

    'Folder of the last test file opened or saved, where the file dialogs start
    Public CurrentPath As String

    'Module-level variables to store calculation start and end times
    Public BeginTime As Date
    Public EndTime As Date

    ' Stores count of points while logging
    Public PointCnt As Integer

    Dim startPt As PointF = PointF.Empty
    Private endpt As PointF

    ''' <summary>
    ''' Field initializers run before the constructor body, so this document already exists when
    ''' InitializeComponent runs. WithEvents lets its Handles clauses attach automatically.
    ''' </summary>
    Private WithEvents printDocument1 As New PrintDocument()

    ''' <summary>
    ''' Every WithEvents control field above stays Nothing until InitializeComponent assigns it, so
    ''' no code may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its handle and controls even
        ' when disposing the component container throws.
        Try
            ' The container is touched only on an explicit Dispose call, not from the finalizer,
            ' and only if the designer created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
