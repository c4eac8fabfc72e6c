' Declares the controls and per-form state of a designer-generated Windows Forms window. The
' window holds labels for four axis positions (X, Y, Z, A), labels for connection and timing
' status, picture boxes and panels for two cutters, a G-code text box and several menus. Every
' control is a Friend WithEvents field, so any Handles clause in the partial class binds to
' whichever instance the field currently holds. The Private fields after the controls keep state
' between events for the life of the form. arrJogE and bolDisplayInputs are Public, so code
' outside the form can read or change them.
Imports System.ComponentModel
Imports System.Threading
Imports System.IO.Ports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field is visible to any code in the same assembly. Assigning a new
    ''' control moves its Handles-based handlers to that control, and setting the field to Nothing
    ''' leaves those handlers unwired.
    ''' </summary>
    Friend WithEvents pnlJogControls As System.Windows.Forms.Panel
    Friend WithEvents lblJogPositionX As System.Windows.Forms.Label
    Friend WithEvents lblJogPositionA As System.Windows.Forms.Label
    Friend WithEvents lblJogPositionZ As System.Windows.Forms.Label
    Friend WithEvents lblJogPositionY As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can write to these labels
    ''' without Invoke. Tick fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents tmrSeconds As System.Windows.Forms.Timer
    Friend WithEvents lblStatusConnectionTime As System.Windows.Forms.Label
    Friend WithEvents lblStatusTotalTime As System.Windows.Forms.Label
    Friend WithEvents lblStatusConnection As System.Windows.Forms.Label
    Friend WithEvents picInstructionsHelperLeft As System.Windows.Forms.PictureBox
    Friend WithEvents picInstructionsHelperRight As System.Windows.Forms.PictureBox
    Friend WithEvents lblPercentComplete As System.Windows.Forms.Label
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents lblTimeTotal As System.Windows.Forms.Label
    Friend WithEvents lblTimeFinish As System.Windows.Forms.Label
    Friend WithEvents lblTimeNow As System.Windows.Forms.Label
    ''' <summary>
    ''' This is an ActiveX wrapper control, and Windows Forms only hosts ActiveX controls on a
    ''' single-threaded apartment thread.
    ''' </summary>
    Friend WithEvents Flash As AxXFLASHLib.AxXFlash
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents CutterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeekVCutterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeekHCutterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitialSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WaxCalBlockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicVSpindle As System.Windows.Forms.PictureBox
    Friend WithEvents PicHSpindle As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRVoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoOnlineToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoOfflineToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitialSetupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WaxCalBlockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicVCoolant As System.Windows.Forms.PictureBox
    Friend WithEvents PicHCoolant As System.Windows.Forms.PictureBox
    Friend WithEvents pnlVCutter As System.Windows.Forms.Panel
    Friend WithEvents lblVCutterTypeT As System.Windows.Forms.Label
    Friend WithEvents lblVCutterTipT As System.Windows.Forms.Label
    Friend WithEvents lblVCutterAngleT As System.Windows.Forms.Label
    Friend WithEvents pnlHCutter As System.Windows.Forms.Panel
    Friend WithEvents lblHCutterTypeT As System.Windows.Forms.Label
    Friend WithEvents lblHCutterTipT As System.Windows.Forms.Label
    Friend WithEvents lblHCutterAngleT As System.Windows.Forms.Label
    Friend WithEvents pnlVCutterLength As System.Windows.Forms.Panel
    Friend WithEvents lblVCutterTimeT As System.Windows.Forms.Label
    Friend WithEvents lblVCutterLengthT As System.Windows.Forms.Label
    Friend WithEvents lblVCutterJobNameT As System.Windows.Forms.Label
    Friend WithEvents pnlHCutterLength As System.Windows.Forms.Panel
    Friend WithEvents lblHCutterTimeT As System.Windows.Forms.Label
    Friend WithEvents lblHCutterLengthT As System.Windows.Forms.Label
    Friend WithEvents lblHCutterJobNameT As System.Windows.Forms.Label
    Friend WithEvents HorizontalSpindleCalZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalSpindleCalYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlInstructions As System.Windows.Forms.Panel
    Friend WithEvents PicAction As System.Windows.Forms.PictureBox
    Friend WithEvents pnlRevoHours As System.Windows.Forms.Panel
    Friend WithEvents pnlRunTime As System.Windows.Forms.Panel
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picSkip As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These items are separate objects from the similarly named ones above. A Handles clause on
    ''' one menu item does not cover its look-alikes, so each one that must act needs its own
    ''' handler binding.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRVOToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoOnlineToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoOfflineToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeekHomeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WaxCalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HSpindleYCalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HSpindleZCalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlGCode As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TextBox keeps its contents as one string, so each append copies the whole text and grows
    ''' slower as the listing gets longer.
    ''' </summary>
    Friend WithEvents tbGCodeListPast As System.Windows.Forms.TextBox
    Friend WithEvents picJogX As System.Windows.Forms.PictureBox
    Friend WithEvents picJogY As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' One entry per jog direction, 0..7, set by SetJogEnable.
    ''' Being Public, any other code may replace or resize it under this form.
    ''' </summary>
    Public arrJogE(7) As Boolean

    ''' <summary>
    ''' Being a Double, this total keeps fractional values without rounding to whole units.
    ''' </summary>
    Private currentTimeTotal As Double
    ''' <summary>
    ''' If this is incremented once per second, it reaches Integer.MaxValue (2,147,483,647) after
    ''' roughly 68 years, so overflow is not a practical limit.
    ''' </summary>
    Private mySeconds As Integer
    ''' <summary>
    ''' Boolean fields start False, so no axis counts as jogging until code sets its flag.
    ''' </summary>
    Private bolJogX As Boolean
    Private bolJogY As Boolean
    Private bolJogZ As Boolean
    Private bolJogA As Boolean
    ''' <summary>
    ''' This value persists between updates, and before its first assignment it holds the default
    ''' for Point4D.
    ''' </summary>
    Private lastPos As Point4D 'The last position shown, to tell which axes are moving

    ''' <summary>
    ''' The value kept here is what a later check compares against, so it must be stored before the
    ''' feed rate can change.
    ''' </summary>
    Private intFeedRate As Integer 'For checking if feedrate momentary return
    Private intFlash As Integer

    ''' <summary>
    ''' This flag is False when the form is created, so a G-code listing starts from the top unless
    ''' code sets it first.
    ''' </summary>
    Private bolRestartingSeek As Boolean 'Whether or not resuming a gcode listing from where a seek left off
    ''' <summary>
    ''' This field is Public and starts False, so input display stays off until code inside or
    ''' outside this form turns it on.
    ''' </summary>
    Public bolDisplayInputs As Boolean
End Class
