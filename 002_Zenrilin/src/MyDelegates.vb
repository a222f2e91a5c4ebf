''' <summary>
''' Callback signatures taking no arguments, two strings, or a success flag with error text.
''' </summary>
Delegate Sub MyDelegateDataCallDropEvent()
Delegate Sub MyDelegateRxSMSEvent(ByVal Texto As String, ByVal Addres As String)
Delegate Sub MyDelegateSMSSentEvent(ByVal Succes As Boolean, ByVal ErrorString As String)
