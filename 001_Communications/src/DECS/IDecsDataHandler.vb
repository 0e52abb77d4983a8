' Declares the contract for sending ASCII commands to a DECS device and collecting its replies,
' plus two events an implementer raises so the caller can show communication errors and messages.
' SendCommand only transmits. SendCommandGetResponse sends and then fills the ByRef response,
' reporting the outcome as a DecsASCIIProtocol.SendStatus. GetResponse reads a reply without
' sending one.
Imports System.Diagnostics.CodeAnalysis

Namespace DECS
    Public Interface IDecsDataHandler
        Event DisplayCommErrorMessageBox(ByVal ex As System.Exception)
        Event DisplayMessageBox(ByVal message As String)
        Function SendCommand(ByVal command As String) As Boolean
        ''' <summary>
        ''' Both SendCommandGetResponse overloads share the same optional settings: by default the
        ''' reply is awaited until "&gt;" is seen, with waitTimeMs 0 and timeOutTimeMs -1. This
        ''' overload also takes a SendParams.
        ''' </summary>
        Function SendCommandGetResponse(ByVal [params] As DecsASCIIProtocol.SendParams, ByVal command As String, ByRef response As String, Optional ByVal waitFor As String = ">", Optional ByVal disableTimer As Boolean = False, Optional ByVal waitTimeMs As Integer = 0, Optional ByVal timeOutTimeMs As Integer = -1, Optional ByVal isRawResponse As Boolean = False, Optional ByVal displayInTerminal As Boolean = True) As DecsASCIIProtocol.SendStatus
        Function SendCommandGetResponse(ByVal command As String, ByRef response As String, Optional ByVal waitFor As String = ">", Optional ByVal disableTimer As Boolean = False, Optional ByVal waitTimeMs As Integer = 0, Optional ByVal timeOutTimeMs As Integer = -1, Optional ByVal isRawResponse As Boolean = False, Optional ByVal displayInTerminal As Boolean = True) As DecsASCIIProtocol.SendStatus
        Function GetResponse(ByVal [params] As DecsASCIIProtocol.SendParams, ByVal disableTimer As Boolean, ByRef response As String, Optional ByVal timeOutTimeMs As Integer = -1, Optional ByVal isRawResponse As Boolean = False) As DecsASCIIProtocol.SendStatus
        Function GetResponse(ByVal disableTimer As Boolean, ByRef response As String, ByVal waitFor As String, ByVal waitTimeMs As Integer, Optional ByVal timeOutTimeMs As Integer = -1, Optional ByVal isRawResponse As Boolean = False, Optional ByVal commandRequested As String = "<UNKNOWN>") As DecsASCIIProtocol.SendStatus
    End Interface

End Namespace
