' Lets the user pick an input or output point through a cascade of ctlIO pickers (layer, gate
' type, reference, gate number, element) plus a timer panel. Each picker's ChangeMe handler
' decides which later pickers are visible and refills or resets them, then raises an event so the
' host can react. The constructor runs InitControls, which sets labels and fixed lists and leaves
' only the layer picker visible. The host must then fill the layer list with PopulateInputLayer or
' PopulateOutputLayer.
Imports System.Windows.Forms
Imports System.Math
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports MlRuntime

Public Class ucInputOutput
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' GateChange fires on every gate type change; the other events fire only from particular
    ''' branches of the ChangeMe handlers.
    ''' </summary>
    Public Event GateChange()
    Public Event MuxGateSelected()
    Public Event TimerGateSelected()
    Public Event AndOrGateSelected()
    Public Event IOLayerSelected()
    Public Event ReferenceSelected()

    Sub New()
        'Designer
        InitializeComponent()
        InitControls()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ucInputOutput_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ctlLayer_ChangeMe() Handles ctlLayer.ChangeMe

        ' Value 0 (Input) and 6 (Output) skip gate selection and go straight to the element
        ' picker. Layers 1 to 5 show the gate type picker instead.
        Select Case ctlLayer.GetSelectedValue
            Case 0, 6
                ctlGateType.Visible = False 'Input
                ctlGateType.Init()
                ctlReference.Visible = False
                ctlGateNumber.Visible = False
                ctlElement.Visible = True
                ctlTimer.Visible = False
                ' The element list is emptied before IOLayerSelected is raised, so a handler
                ' adding elements starts from an empty list.
                ctlElement.Clear()
                RaiseEvent IOLayerSelected()
            ' The previous gate type selection is kept here, not reset with Init.
            Case Else
                ctlGateType.Visible = True

                ctlReference.Visible = False

                ctlGateNumber.Visible = False

                ctlElement.Visible = False

                ctlTimer.Visible = False
        End Select

    End Sub

    Private Sub ctlGateType_ChangeMe() Handles ctlGateType.ChangeMe
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim m As Short

        ' Raised before any picker is updated, so handlers still see the previous visibility and
        ' lists.
        RaiseEvent GateChange()

        ' Values come from InitControls: 1 MUX, 2 AND, 3 OR, 4 NOT, 5 TIMER. A 0 from an empty
        ' selection matches no case and changes nothing.
        Select Case ctlGateType.GetSelectedValue
            Case 1
                ctlReference.Visible = False
                ctlReference.Init()
                ctlTimer.Visible = False
                ctlTimer.Init()
                ctlGateNumber.Visible = True
                ctlElement.Visible = True
                ctlGateNumber.Clear()
                ' MUX offers gate numbers 1 to 4, while AND and OR offer 1 to 16.
                For i = 1 To 4
                    ctlGateNumber.Add(i.ToString, i)
                Next i
                ctlElement.Clear()
                RaiseEvent MuxGateSelected()
            ' Unlike MUX, this branch keeps the element list as it is.
            Case 2, 3
                ctlReference.Visible = False
                ctlReference.Init()
                ctlTimer.Visible = False
                ctlTimer.Init()
                ctlGateNumber.Visible = True
                ctlElement.Visible = True
                ctlGateNumber.Clear()
                For j = 1 To 16
                    ctlGateNumber.Add(j.ToString, j)
                Next j
                RaiseEvent AndOrGateSelected()
            ' NOT offers gates 1 to 16, hides the element picker and raises no selection event.
            Case 4
                ctlReference.Visible = False
                ctlReference.Init()
                ctlElement.Visible = False
                ctlElement.Init()
                ctlTimer.Visible = False
                ctlGateNumber.Init()
                ctlGateNumber.Visible = True
                ctlGateNumber.Clear()
                For k = 1 To 16
                    ctlGateNumber.Add(k.ToString, k)
                Next k
                ctlElement.Clear()
            ' TIMER offers gates 1 to 2 and leaves the reference, element and timer pickers as
            ' they are.
            Case 5
                ctlGateNumber.Visible = True
                ctlGateNumber.Clear()
                For m = 1 To 2
                    ctlGateNumber.Add(m.ToString, m)
                Next m
                RaiseEvent TimerGateSelected()
        End Select
    End Sub

    Private Sub ctlReference_ChangeMe() Handles ctlReference.ChangeMe
        Dim i As Short

        ' Value 3 resets and hides the timer panel, and value 4 shows it. Any other value changes
        ' neither.
        Select Case ctlReference.GetSelectedValue()
            Case 3
                ctlGateNumber.Visible = True
                ctlGateNumber.Clear()
                ctlTimer.Visible = False
                ctlTimer.Init()
            Case 4
                ctlTimer.Visible = True

        End Select

        ' Runs for every reference value, so the gate number list always ends as 1 to 2 and
        ' visible, which replaces the Clear done in case 3.
        ctlGateNumber.Clear()
        For i = 1 To 2
            ctlGateNumber.Add(i.ToString(), i)
        Next
        ctlGateNumber.Visible = True

        RaiseEvent ReferenceSelected()

    End Sub



    ''' <summary>
    ''' Neither method clears ctlLayer, so calling one twice, or both, appends duplicate entries.
    ''' The input list has 0 but not 6, and the output list has 6 but not 0.
    ''' </summary>
    Public Sub PopulateInputLayer()
        ctlLayer.Add(ml_string(120, "Input"), 0)
        ctlLayer.Add(ml_string(121, "Layer 1"), 1)
        ctlLayer.Add(ml_string(122, "Layer 2"), 2)
        ctlLayer.Add(ml_string(123, "Layer 3"), 3)
        ctlLayer.Add(ml_string(124, "Layer 4"), 4)
        ctlLayer.Add(ml_string(125, "Layer 5"), 5)
    End Sub
    Public Sub PopulateOutputLayer()
        ctlLayer.Add(ml_string(121, "Layer 1"), 1)
        ctlLayer.Add(ml_string(122, "Layer 2"), 2)
        ctlLayer.Add(ml_string(123, "Layer 3"), 3)
        ctlLayer.Add(ml_string(124, "Layer 4"), 4)
        ctlLayer.Add(ml_string(125, "Layer 5"), 5)
        ctlLayer.Add(ml_string(126, "Output"), 6)
    End Sub

    Public Sub InitControls()

        ctlLayer.Visible = True
        ctlLayer.lblIO.Text = ml_string(68, "Layer")
        ctlLayer.Init()

        ctlGateType.Visible = False
        ctlGateType.lblIO.Text = ml_string(118, "Gate Type")
        ' Clearing before each refill keeps a repeated InitControls call from duplicating entries;
        ' the timer mode list below is rebuilt the same way.
        ctlGateType.Clear()
        ctlGateType.Add(ml_string(117, "MUX"), 1)
        ctlGateType.Add(ml_string(116, "AND"), 2)
        ctlGateType.Add(ml_string(115, "OR"), 3)
        ctlGateType.Add(ml_string(114, "NOT"), 4)
        ctlGateType.Add(ml_string(113, "TIMER"), 5)
        ctlGateType.Init()

        ctlReference.Visible = False
        ctlReference.lblIO.Text = ml_string(112, "Reference")
        ctlReference.Clear()
        ctlReference.Init()

        ctlGateNumber.Visible = False
        ctlGateNumber.lblIO.Text = ml_string(111, "Gate Number")
        ctlGateNumber.Clear()
        ctlGateNumber.Init()

        ctlElement.Visible = False
        ctlElement.lblIO.Text = ml_string(110, "Element")
        ctlElement.Clear()
        ctlElement.Init()

        ctlTimer.Visible = False
        ctlTimer.cboMode.Items.Clear()
        ctlTimer.cboMode.Items.Add(ml_string(109, "Disabled"))
        ctlTimer.cboMode.Items.Add(ml_string(108, "Pickup/Dropout"))
        ctlTimer.cboMode.Items.Add(ml_string(107, "One Shot Non-Retriggerable"))
        ctlTimer.cboMode.Items.Add(ml_string(106, "One Shot Retriggerable"))
        ctlTimer.cboMode.Items.Add(ml_string(105, "Oscillator"))
        ' Starts the timer on its first mode, the one added first above.
        ctlTimer.cboMode.SelectedIndex = 0

        ctlTimer.Init()
    End Sub

    Private Sub ml_UpdateControls()

    End Sub

End Class
