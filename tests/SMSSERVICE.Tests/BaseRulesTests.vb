Imports System.Globalization

' Rules the jobs rest on that need no database.
Public Class BaseRulesTests

    <Fact>
    Public Sub SettingsRoundTripAsTheSettingsDialogWritesAndTheMainWindowReads()
        ' The temporary file is deleted in Finally, so a failing assertion does not leave it
        ' behind.
        Dim path As String = IO.Path.GetTempFileName()
        Try
            Dim writer As New clsIniFile(path)
            writer.WriteString("SMS2", "senderType", EncryptData("19"))
            writer.WriteString("SMS2", "UserName", EncryptData("user"))
            writer.WriteString("SMS", "TurnOn", "1")
            ' Written again with a differently cased key; the read of "SENDERTYPE" in section
            ' "sms2" getting "20" shows keys and sections match without regard to case and the
            ' later write replaced the earlier one.
            writer.WriteString("SMS2", "SenderType", EncryptData("20"))
            Dim reader As New clsIniFile(path)
            Assert.Equal("20", DecryptData(reader.GetString("sms2", "SENDERTYPE", "(none)")))
            Assert.Equal("user", DecryptData(reader.GetString("SMS2", "UserName", "(none)")))
            Assert.Equal("1", reader.GetString("SMS", "TurnOn", "0"))
            ' A section never written gives back the default.
            Assert.Equal("(none)", reader.GetString("SMS3", "UserName", "(none)"))
            ' The "(none)" default is not encrypted, and DecryptData returns its fixed error text
            ' instead of throwing.
            Assert.Equal("Error Decrypt Data .", DecryptData(reader.GetString("SMS", "UserName", "(none)")))
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub PersianDatesAreFixedWidthAndComparableAsText()
        Dim pub As New clsPublics
        Dim pc As New PersianCalendar
        Dim today As String = pc.GetYear(Now) & "/" & pc.GetMonth(Now).ToString("00") & "/" & pc.GetDayOfMonth(Now).ToString("00")
        ' A blank argument means today, formatted as yyyy/MM/dd in the Persian calendar.
        Assert.Equal(today, pub.FarsiCHDateLong(" "))
        Assert.Equal("1403/01/05", pub.FarsiCHDateLong("1403/01/05"))
        ' A two-digit year gets the 13 prefix: 94 becomes 1394.
        Assert.Equal("1394/11/20", pub.FarsiCHDateLong("94/11/20"))
        Assert.Equal("1403/01/05", pub.FarsiCHDateLong("1403/1/5"))
        ' Padding makes text order follow date order: "1403/02/01" sorts before "1403/10/01",
        ' whereas unpadded "1403/2/1" would sort after "1403/10/1".
        Assert.True(String.CompareOrdinal(pub.FarsiCHDateLong("1403/2/1"), pub.FarsiCHDateLong("1403/10/1")) < 0)
        ' FarsiDate reads a Gregorian dd/MM/yy date: 20 March 2024 is the first day of 1403.
        Assert.Equal("1403/01/01", pub.FarsiDate("20/03/24"))
        Assert.Equal("09:05", pub.FarsiCHTime("9:5"))
    End Sub

    <Fact>
    Public Sub TextForSqlLiteralsKeepsQuotes()
        Dim pub As New clsPublics
        ' CheckTrim trims and doubles each single quote so the text can sit inside a SQL literal.
        Assert.Equal("it''s", pub.CheckTrim(" it's "))
        ' DBNull becomes an empty string rather than an error.
        Assert.Equal("", pub.Cnulltrim(DBNull.Value))
        Assert.Equal("a", pub.Cnulltrim(" a "))
    End Sub
End Class
