Imports Easy_Email_Sender

' modMain builds the global fMessage when first used, so even these checks run on the UI thread.
Public Class AddressRuleTests

    ''' <summary>
    ''' Each row pairs an address with the reason IsEMailAddress is expected to hand back through
    ''' its second argument; an empty reason means the address passes. The second row shows that
    ''' surrounding spaces and capitals still pass, and each row after it breaks one rule.
    ''' </summary>
    <Theory>
    <InlineData("ann@example.com", "")>
    <InlineData("  ANN_1-x@Mail.Example.co.uk ", "")>
    <InlineData("a@b.com", "Too short")>
    <InlineData("ann.example.com", "Missing the @")>
    <InlineData("ann@home@example.com", "Too many @")>
    <InlineData("ann@examplecom", "Missing the period")>
    <InlineData("@example.com", "Invalid format")>
    <InlineData("ann@example.", "Invalid format")>
    <InlineData("ann+1@example.com", "Invalid character")>
    <InlineData("ann b@example.com", "Invalid character")>
    <InlineData("ann@example.c", "Suffix too short")>
    <InlineData("ann@example.info", "Suffix too long")>
    Public Sub IsEMailAddressGivesTheFirstFailingReason(ByVal address As String, ByVal reason As String)
        UI.Run(Sub()
                   ' Starts as "unset" so that a call which never writes the reason fails both for
                   ' passing and for failing rows; a Nothing reason is compared as empty.
                   Dim given As String = "unset"
                   Assert.Equal(reason = "", IsEMailAddress(address, given))
                   Assert.Equal(reason, If(given, ""))
               End Sub)
    End Sub

    ''' <summary>
    ''' Records in the layouts a mail list may hold: bare, in angle brackets, after a plain or
    ''' quoted name, wholly quoted, or inside free text. A record with no address gives an empty
    ''' string.
    ''' </summary>
    <Theory>
    <InlineData("ann@example.com", "ann@example.com")>
    <InlineData("<ann@example.com>", "ann@example.com")>
    <InlineData("Ann Example <ann@example.com>", "ann@example.com")>
    <InlineData("""Ann Example"" <ann@example.com>", "ann@example.com")>
    <InlineData("""Ann Example"" ann@example.com", "ann@example.com")>
    <InlineData("""Ann ann@example.com""", "ann@example.com")>
    <InlineData("'Ann ann@example.com'", "ann@example.com")>
    <InlineData("write to ann@example.com today", "ann@example.com")>
    <InlineData("<not an address>", "")>
    <InlineData("Ann Example", "")>
    Public Sub GetEmailFromMailListRecordFindsTheAddressInEachLayout(ByVal record As String, ByVal address As String)
        UI.Run(Sub() Assert.Equal(address, GetEmailFromMailListRecord(record)))
    End Sub

    <Fact>
    Public Sub GetRecordCountCountsLinesAndZeroForMissingFile()
        UI.Run(Sub()
                   Dim file As String = TempFile("list.txt")
                   Dim counts As New List(Of Long)
                   ' The four contents count 0, 2, 3 and 3 records: a trailing line break adds no
                   ' record, a blank line between two lines counts as one, and CRLF counts like
                   ' LF.
                   For Each text As String In {"", "a" & vbLf & "b" & vbLf, "a" & vbLf & vbLf & "b", "a" & vbCrLf & "b" & vbCrLf & "c"}
                       IO.File.WriteAllText(file, text)
                       counts.Add(GetRecordCount(file))
                   Next
                   ' A file that does not exist counts as zero records rather than throwing.
                   counts.Add(GetRecordCount(file & ".missing"))
                   Assert.Equal({0L, 2L, 3L, 3L, 0L}, counts)
               End Sub)
    End Sub

End Class
