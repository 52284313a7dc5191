' Declares the designer-managed half of a Windows Forms options dialog: its check boxes, combo
' boxes, rich text boxes, radio button, panels and labels, plus a few form-level working fields.
' The constructor builds the base form and then calls InitializeComponent, which creates and lays
' out the declared controls. Dispose frees the component container only during explicit disposal
' and then always defers to the base form. Because the controls are declared WithEvents, handlers
' in the partial class can bind to them with Handles clauses.
Option Strict On
Option Explicit On


Imports RQX_PCPS.Globals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAdvancedOpt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' MyBase.New must run before InitializeComponent so the underlying Form exists when child
	''' controls are created and added to it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when the runtime finalizes the form, and in that case other managed
		' objects such as components must not be touched.
		If Disposing Then
			' The container stays Nothing if InitializeComponent never assigned it, so this check
			' prevents a null reference.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs for both explicit disposal and finalization so the base form can release its own
		' window and child controls.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declared without WithEvents, so no Handles clause can bind to this control's events.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdDone As System.Windows.Forms.Button
    Public WithEvents chkRingToneEnable As System.Windows.Forms.CheckBox
    Public WithEvents chkTranspond As System.Windows.Forms.CheckBox
    Public WithEvents chkMonTrip As System.Windows.Forms.CheckBox
    Public WithEvents chkGroupCall As System.Windows.Forms.CheckBox
    Public WithEvents cmbTwoToneTable As System.Windows.Forms.ComboBox
    Public WithEvents chkAllCall As System.Windows.Forms.CheckBox
    Public WithEvents _Label8_10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents _Label8_0 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents _Label8_1 As System.Windows.Forms.Label
    Public WithEvents _Label8_3 As System.Windows.Forms.Label
    Public WithEvents _Label8_4 As System.Windows.Forms.Label
    Public WithEvents _Label8_2 As System.Windows.Forms.Label
    Public WithEvents _Label3_2 As System.Windows.Forms.Label
    Public WithEvents _Label8_5 As System.Windows.Forms.Label
    Public WithEvents ChkDecod_w_SubtoneTurnOff As System.Windows.Forms.CheckBox
    Public WithEvents ChkTranspondTurnOff As System.Windows.Forms.CheckBox
    Public WithEvents ChkRingToneEn As System.Windows.Forms.CheckBox
    Public WithEvents cmbIDCode2 As System.Windows.Forms.ComboBox
    Public WithEvents lblIDCode2 As System.Windows.Forms.Label
    Public WithEvents _Label3_6 As System.Windows.Forms.Label
    Public WithEvents _Label3_7 As System.Windows.Forms.Label
    Public WithEvents _Label8_6 As System.Windows.Forms.Label
    Public WithEvents _Label8_7 As System.Windows.Forms.Label
    Public WithEvents _Label8_8 As System.Windows.Forms.Label
    Public WithEvents _Label8_9 As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents lblCustID As System.Windows.Forms.Label
    ''' <summary>
    ''' These Friend controls are reachable only from within the same assembly, unlike the Public
    ''' ones above.
    ''' </summary>
    Friend WithEvents rtbRelayCloseTime As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlListenIn As System.Windows.Forms.Panel
    Friend WithEvents rtbListenInTime As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlPQC As System.Windows.Forms.Panel
    Friend WithEvents pnlListenIn2 As System.Windows.Forms.Panel
    Friend WithEvents pnlPQC2 As System.Windows.Forms.Panel
    Friend WithEvents rbSw_On_Called As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDecodeProg As System.Windows.Forms.Label
    Friend WithEvents pnlDigitalSecondary As System.Windows.Forms.Panel
    Friend WithEvents pnlDigitalPrimary As System.Windows.Forms.Panel
#End Region
	''' <summary>
	''' Form-level fields keep their values between event handler calls for as long as this form
	''' instance exists.
	''' </summary>
	Dim SP As Short
	Dim temp As String
	Dim Temp_RadioData As Types.t_Radio
    Dim rtn As DialogResult
End Class
