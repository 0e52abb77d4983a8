' Declares a Windows Forms dialog as a partial class that holds refresh-thread settings and the
' control fields for a tabbed layout. Two sets of compile-time constants each give a refresh
' interval, a thread name and a scheduling priority for a background thread. No code here starts
' those threads, so the constants take effect only where other code reads them. The control fields
' are declared WithEvents, so handlers bound through Handles clauses follow whichever instance is
' assigned to each field. Preset-enable check boxes are declared in pairs numbered 1 and 2.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class SettingsAdjustForm
    Inherits System.Windows.Forms.Form
#Region "Thread Setup"
    'Exciter refresh thread variables
    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    ''' <summary>
    ''' A Thread's Name property can be set only once, and a second assignment throws
    ''' InvalidOperationException. A thread recreated as a new Thread object must be given the name
    ''' again on that new object.
    ''' </summary>
    Private Const _THREAD_NAME As String = "SettingsAdjustForm_THREAD"
    ''' <summary>
    ''' ThreadPriority.Lowest is the bottom of the five .NET priority levels, so the scheduler
    ''' favours the UI thread and other work over a thread that has it. Under load a refresh may run
    ''' late instead of taking time from the form.
    ''' </summary>
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest


    ''' <summary>
    ''' This second constant set uses the same 1000 interval and Lowest priority as the first but is
    ''' kept separate, so tuning one thread's rate leaves the other unchanged.
    ''' </summary>
    Private Const _STHREAD_REFRESH_RATE As Integer = 1000
    ''' <summary>
    ''' This name differs from _THREAD_NAME, which lets the two threads be told apart in a
    ''' debugger's thread list.
    ''' </summary>
    Private Const _STHREAD_NAME As String = "SettingsForm_THREAD"
    Private Const _STHREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest

#End Region

    ''' <summary>
    ''' Friend gives access across the assembly. With WithEvents, assigning a new control to any of
    ''' these fields unhooks Handles-clause handlers from the old instance and hooks them to the new
    ''' one, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel15 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSlope As System.Windows.Forms.Label
    Friend WithEvents lblCornerFrequency As System.Windows.Forms.Label
    Friend WithEvents LinkLabelUF As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Field order carries no meaning for layout. A control's parent tab page and its position come
    ''' from the container it is added to, not from where its field is declared.
    ''' </summary>
    Friend WithEvents tabVar_PF As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents linklabelActivePower As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' CalnoVex.CustomComboBox is a distinct type rather than the framework ComboBox. Property
    ''' access and handlers for these fields must match that type's members, not ComboBox's.
    ''' </summary>
    Friend WithEvents CustomComboBox8 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox7 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox6 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox5 As CalnoVex.CustomComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelPF2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelPF As System.Windows.Forms.LinkLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelVAR2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelVAR As System.Windows.Forms.LinkLabel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents tabAVR_FCR As System.Windows.Forms.TabPage
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CustomComboBox10 As CalnoVex.CustomComboBox
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents CustomComboBox9 As CalnoVex.CustomComboBox
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents CustomComboBox4 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox3 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox2 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox1 As CalnoVex.CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label407 As System.Windows.Forms.Label
    Friend WithEvents Label406 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    ''' <summary>
    ''' The enable check boxes use the CalnoVex.CustomCheckBox type rather than the standard
    ''' Windows Forms CheckBox. The preset rate fields are plain TextBox controls.
    ''' </summary>
    Friend WithEvents chkAVRPre1Enable As CalnoVex.CustomCheckBox
    ''' <summary>
    ''' This ToolTip1 field and the ToolTip field further down are separate instances. Each ToolTip
    ''' keeps its own map from control to text, so a tip registered on one is never shown by the
    ''' other.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkFVRPre1Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkFCRPre1Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkPFPre2Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkVARPre2Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkPFPre1Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkVARPre1Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkFVRPre2Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkFCRPre2Enable As CalnoVex.CustomCheckBox
    Friend WithEvents chkAVRPre2Enable As CalnoVex.CustomCheckBox
    ''' <summary>
    ''' IContainer is the Windows Forms holder for non-visual components. Disposing the container
    ''' disposes everything added to it, and the field stays Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This field shares no state with ToolTip1. Before changing a control's tip text, check which
    ''' of the two instances the tip was registered on.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
