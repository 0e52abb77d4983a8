Imports System.Timers
Imports ZedGraph
Imports ZedGraph.GraphPane
Imports System.Drawing.Imaging
Imports CalnoVex
Imports DECSLogic
Imports Communications
Imports DevExpress.XtraBars
Imports Basler.Utilities

Partial Public Class RTMForm
    Inherits System.Windows.Forms.Form

End Class
