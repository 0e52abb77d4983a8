''' <summary>
''' The help window of the real-time monitor's graphs (RTMForm's Graph Help button): how the
''' toolbar and the settings beside each graph are used. RTMForm shows it TopMost and closes it
''' when the button is released.
''' </summary>
Public Class RTMGraphHelp

    Private Sub RTMGraphHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHelp.Text = String.Join(vbCrLf, New String() {
            "Start / Stop: starts or stops reading the selected parameters from the unit and plotting them.",
            "Clear: removes every point from the graphs.",
            "Time/Div: the time each grid division spans; changing it starts the plot over.",
            "Scroll: opens a slider to move back through the collected points.",
            "Maximize: gives the graphs the whole window.",
            "",
            "Beside each graph:",
            "  Parameter: the quantity plotted in that graph.",
            "  Y Max / Y Min: the limits of the vertical axis; type a value and press Enter.",
            "  Filter: a time constant in seconds that smooths the plotted curve (0 = no filter);",
            "  the saved file keeps the unfiltered values.",
            "",
            "Open / Save: reads or writes the graphs with their points and settings (*.dg4).",
            "Print: prints the graphs.",
            "Frequency, Time and Step Response: open the test windows that drive the unit while the",
            "graphs record its response."})
        txtHelp.SelectionLength = 0
    End Sub

End Class
