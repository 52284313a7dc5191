' Declares the designer-side part of a Windows Forms dialog: its check boxes, combo boxes, radio
' buttons, labels, Done button and private working fields, along with construction and disposal.
' The constructor builds the controls through InitializeComponent. Dispose releases the designer's
' component container before the base form cleans up. Option Strict Off allows implicit narrowing
' conversions and late binding throughout this file.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmConvChnl
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the controls below, this is declared without WithEvents, so its events cannot be
    ''' handled with Handles clauses.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handler methods in the class attach to these controls' events through
    ''' Handles clauses. Each field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Public WithEvents chkTxCompanding As System.Windows.Forms.CheckBox
    Public WithEvents cmbSquelch As System.Windows.Forms.ComboBox
    Public WithEvents cmbRxFrqTable As System.Windows.Forms.ComboBox
    Public WithEvents _OptANI_2 As System.Windows.Forms.RadioButton
    Public WithEvents OptIDCodeEn As System.Windows.Forms.RadioButton
    Public WithEvents OptDTMFEn As System.Windows.Forms.RadioButton
    Public WithEvents gbEncodeANI As System.Windows.Forms.GroupBox
    Public WithEvents optHiPwr As System.Windows.Forms.RadioButton
    Public WithEvents optLoPwr As System.Windows.Forms.RadioButton
    Public WithEvents cmbTxScc As System.Windows.Forms.ComboBox
    Public WithEvents chkQCEncodePol As System.Windows.Forms.CheckBox
    Public WithEvents _LblUOM_1 As System.Windows.Forms.Label
    Public WithEvents _lblMain_1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _label7_1 As System.Windows.Forms.Label
    Public WithEvents cmbRxScc As System.Windows.Forms.ComboBox
    Public WithEvents chkQCDecodePol As System.Windows.Forms.CheckBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents cmdDone As System.Windows.Forms.Button
    Public WithEvents lblRxFrqTable As System.Windows.Forms.Label
    Public WithEvents lblCustID As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label

    Private SP As Short = 0
    Dim loading As Boolean
    Dim MyLength As Integer
    Dim freqset As Byte
    Dim tempDigitalMode As Boolean
    Dim Temp_RadioData As Types.t_Radio

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Base Form construction must finish before InitializeComponent creates and configures the
        ' controls.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components is non-Nothing only when the designer created a container. When Disposing is
        ' False, the call came from finalization and managed objects are left alone.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in both cases, so the base Form always gets to release its window handle and
        ' child controls.
        MyBase.Dispose(Disposing)
    End Sub
End Class
