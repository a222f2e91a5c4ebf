''' <summary>
''' The Raltefen modem control as Comms uses it: events in the shapes of MyDelegates.vb, DataCall
''' waiting for the call result, and GetGsm/ReleaseGsm holding the modem for a remote session.
''' </summary>
Friend Class RaltefenGSMClass
    Inherits FentaNix.Raltefen

    Public Shadows Event RxSMSEvent As MyDelegateRxSMSEvent
    Public Shadows Event SMSSentEvent As MyDelegateSMSSentEvent
    Public Event DataCallDropEvent As MyDelegateDataCallDropEvent
    Private CallResult As Integer
    Private Holds As Integer
    Private HeldSMSEnabled As Boolean

    ''' <summary>
    ''' Queues the call and waits for its outcome: 6 connected, 2 not registered, 3 busy,
    ''' 7 no answer, 8 no carrier, 5 any other failure.
    ''' </summary>
    Public Shadows Function DataCall(ByRef Addres As String) As Integer
        CallResult = 0
        DataCall = MyBase.DataCall(Addres)
        If DataCall <> ErrorCodes.CODE_OK Then Exit Function
        Do While CallResult = 0
            If GsmStatus <> GsmStatusCode.GsmReady Then Return ErrorCodes.CODE_NOT_REG
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return CallResult
    End Function

    ''' <summary>
    ''' Holds the modem for a remote session: SMS polling stops until the matching ReleaseGsm.
    ''' </summary>
    Public Sub GetGsm()
        If Holds = 0 Then HeldSMSEnabled = GsmSMSEnabled : GsmSMSEnabled = False
        Holds += 1
    End Sub

    Public Sub ReleaseGsm()
        If Holds = 0 Then Exit Sub
        Holds -= 1
        If Holds = 0 Then GsmSMSEnabled = HeldSMSEnabled
    End Sub

    Private Sub Base_DataCallEvent(ByVal Sender As Object, ByVal e As DataCallEventEventArgs) Handles MyBase.DataCallEvent
        If e.Succes Then CallResult = 6 : Exit Sub
        Select Case e.ErrorString
            Case "BUSY" : CallResult = ErrorCodes.CODE_BUSY
            Case "NO ANSWER" : CallResult = 7
            Case "NO CARRIER" : CallResult = 8
            Case Else : CallResult = ErrorCodes.CODE_ERROR
        End Select
    End Sub

    Private Sub Base_RxSMSEvent(ByVal Sender As Object, ByVal e As RxSMSEventEventArgs) Handles MyBase.RxSMSEvent
        RaiseEvent RxSMSEvent(e.Texto, e.Addres)
    End Sub

    Private Sub Base_SMSSentEvent(ByVal Sender As Object, ByVal e As SMSSentEventEventArgs) Handles MyBase.SMSSentEvent
        RaiseEvent SMSSentEvent(e.Succes, e.ErrorString)
    End Sub

    Private Sub Base_DataCallDrop(ByVal Sender As Object, ByVal e As EventArgs) Handles MyBase.DataCallDrop
        RaiseEvent DataCallDropEvent()
    End Sub
End Class
