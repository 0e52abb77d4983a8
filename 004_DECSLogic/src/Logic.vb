''' <summary>
''' Values the editor reads from its lists and writes into PLCData. Friend, so the program's own
''' Logic class keeps its name in every file that imports DECSLogic.
''' </summary>
Friend Module Logic

    ''' <summary>
    ''' Layer values as ucInputOutput adds them to the layer lists and as PLCData.LayerValues holds
    ''' them. An invalid bit is -1, like the gate values GetDestinationData rejects.
    ''' </summary>
    Public Enum enumLayer
        l_invalid_bit = -1
        l0_fpga = PLCData.LayerValues.LAYER_0
        l1 = 1
        l2 = 2
        l3 = 3
        l4 = 4
        l5 = 5
        l6_external_signal = PLCData.LayerValues.LAYER_6
    End Enum

    ''' <summary>
    ''' Gate type values in the order ucInputOutput.InitControls lists them: MUX, AND, OR, NOT,
    ''' TIMER.
    ''' </summary>
    Public Enum enumGateType
        gateMux = 1
        gateAndOr = 2
        gateRightAndOr = 3
        gateRightLatch = 4
        gateTimer = 5
    End Enum

    ''' <summary>
    ''' Values of the timer reference list, which PLCData keeps as the reference: a timer used as a
    ''' source (3) or its parameters (4).
    ''' </summary>
    Public Enum enumTimerMode
        source = 3
        timerParameters = 4
    End Enum

    ''' <summary>
    ''' Indexes of the source layer list. Its first entry, Input, holds both the terminal and the
    ''' fault bits of the input buffer.
    ''' </summary>
    Public Enum menuLayer
        terminal = 0
        fault = 0
    End Enum

End Module
