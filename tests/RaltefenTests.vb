Imports Xunit
Imports FentaNix

Public Class RaltefenTests

    <Fact>
    Public Sub SmsAndDataCallAreRefusedUntilTheModemIsReady()
        Using Modem As New Raltefen
            Assert.NotEqual(CShort(Raltefen.GsmStatusCode.GsmReady), Modem.GsmStatus)
            ' A new Raltefen has no port enabled, so both SMS and data call return CODE_NOT_REG.
            Assert.Equal(CInt(Raltefen.ErrorCodes.CODE_NOT_REG), Modem.SendSMS("#FF", "600000000"))
            Assert.Equal(CInt(Raltefen.ErrorCodes.CODE_NOT_REG), Modem.DataCall("600000000"))
        End Using
    End Sub

End Class
