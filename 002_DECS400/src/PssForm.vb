' Declares one part of a Windows Forms form class. It holds three constants that describe a
' background thread (a refresh interval, a name and a scheduling priority), and the Friend
' WithEvents fields for its tab pages, labels, link labels, check boxes and tool tip. Because the
' class is Partial, the compiler merges these declarations with every other Partial PssForm block
' in the project, so code there can read and handle these fields. Nothing here creates controls or
' starts a thread; these members only hold references and settings for the rest of the class.
Imports System.ComponentModel
Imports DECS400.DLogic
Imports DECSLibrary
Imports CalnoVex
Imports System.Threading
Imports DevExpress.XtraEditors
Imports Basler.Math
Imports MlRuntime
Imports DevExpress.Utils

Partial Public Class PssForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Const values are substituted at compile time wherever they are read, so changing 1000
    ''' changes every use at the next build; the unit of the interval depends on how the reading
    ''' code applies it.
    ''' </summary>
    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    ''' <summary>
    ''' A thread name of this kind only labels the thread, for example in debugger thread windows,
    ''' and has no effect on how the thread is scheduled.
    ''' </summary>
    Private Const _THREAD_NAME As String = "PssForm_THREAD"
    ''' <summary>
    ''' Lowest is the bottom value of System.Threading.ThreadPriority, so a thread given it is
    ''' scheduled behind threads of Normal and higher priority and may run late while the process is
    ''' busy.
    ''' </summary>
    Private Const _THREAD_PRIORITY As System.Threading.ThreadPriority = ThreadPriority.Lowest

    ''' <summary>
    ''' WithEvents turns each of these fields into a property behind the scenes. Any method with a
    ''' Handles clause naming the field is attached to whatever object the field holds. Assigning a
    ''' new control detaches those handlers from the old object and attaches them to the new one,
    ''' and assigning Nothing leaves them detached.
    ''' </summary>
    Friend WithEvents tabConfigure As System.Windows.Forms.TabPage
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblThreshold As System.Windows.Forms.Label
    ''' <summary>
    ''' lblPowerLevel is typed as a LinkLabel rather than a Label, so it can raise LinkClicked as
    ''' well as show text; code that treats it as a plain Label still compiles because LinkLabel
    ''' derives from Label.
    ''' </summary>
    Friend WithEvents lblPowerLevel As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' chkEnable and chkRateOfChangeEnable expose their Checked state and CheckedChanged events to
    ''' handlers through these references.
    ''' </summary>
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblHysteresis As System.Windows.Forms.Label
    Friend WithEvents tabPSSROC As System.Windows.Forms.TabPage
    Friend WithEvents lblROCThreshold As System.Windows.Forms.Label
    Friend WithEvents lblUnBlock As System.Windows.Forms.Label
    Friend WithEvents lblLowPass As System.Windows.Forms.Label
    Friend WithEvents lblBlockTime As System.Windows.Forms.Label
    Friend WithEvents lblWashout As System.Windows.Forms.Label
    Friend WithEvents chkRateOfChangeEnable As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel30 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' IContainer is the standard Windows Forms holder for non-visual components; components added
    ''' to it are disposed together when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' tabMain and the numbered TabControl fields each own their own TabPages collection; a TabPage
    ''' field holds a reference, but the page appears on screen only once it has been added to one
    ''' of those collections.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    ''' <summary>
    ''' A single ToolTip instance can supply text for any number of controls through SetToolTip,
    ''' keyed by control, so one field is enough for the whole form.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPrimary As System.Windows.Forms.TabPage
    Friend WithEvents tabSecondary As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel15 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel17 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tabControl As System.Windows.Forms.TabPage
    Friend WithEvents tabParams As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel23 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel24 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel25 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel26 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel27 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel28 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' tabOutputLimiter is declared among the numbered labels rather than beside the other TabPage
    ''' fields; the order of field declarations has no effect on layout or on which container a page
    ''' ends up in.
    ''' </summary>
    Friend WithEvents tabOutputLimiter As System.Windows.Forms.TabPage
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel29 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel16 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel18 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered Label fields carry no behaviour of their own. Since they are Friend, any code
    ''' in the same assembly can read or change their text, so renaming or removing one breaks every
    ''' reference to it across the assembly, not just within this class.
    ''' </summary>
    Friend WithEvents Label68 As System.Windows.Forms.Label

End Class
