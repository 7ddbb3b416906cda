' Checks Form1's parsing of XML into status and opportunity lists, its modify call on a
' non-numeric probability, and Security's hashing and reversible encryption. None of these tests
' stores a login first. The two format strings build rows that contain every element, with the key
' and active flag passed in, so each case controls which rows should be kept.
Imports System.Xml

''' <summary>The rules that LansaTro rests on.</summary>
Public Class RulesTests

    ''' <summary>
    ''' The placeholders are key, active flag, friendly name and item; the field name and item type
    ''' are fixed.
    ''' </summary>
    Private Const StatusRow As String = "<row><pkey>{0}</pkey><active>{1}</active><friendlyname>{2}</friendlyname><fieldname>status</fieldname><item>{3}</item><itemtype>opportunity</itemtype></row>"
    Private Const OpportunityRow As String = "<row><id>{0}</id><title>T</title><company>C</company><contact>N</contact><phone>P</phone><email>E</email><owner>1</owner><companyid>2</companyid><source>S</source><status>s</status><probability>5</probability><amount>1</amount><closedate>2027-01-01</closedate><followdate>2027-01-02</followdate><notes></notes><active>{1}</active></row>"

    <Fact>
    Public Sub ListsKeepActiveRowsGiveNothingForARowMissingAnElementAndThrowOnBadXml()
        WithForm1(Sub(form)
                      ' The row with active 0 is dropped, leaving only the open status.
                      Dim statuses = form.LoadStatusEntity("<response><rows>" & String.Format(StatusRow, 1, 1, "Open", "open") & String.Format(StatusRow, 2, 0, "Old", "old") & "</rows></response>")
                      Assert.Equal({"open"}, statuses.Select(Function(s) s.item))
                      ' A row that lacks elements makes the whole result Nothing, not a partial
                      ' list, and XML that is not well formed throws XmlException.
                      Assert.Null(form.LoadStatusEntity("<rows><row><pkey>1</pkey><active>1</active></row></rows>"))
                      Assert.Throws(Of XmlException)(Sub() form.LoadStatusEntity("<rows><row>"))

                      Dim opportunities = form.LoadOpportunityEntity("<rows>" & String.Format(OpportunityRow, 7, 0) & String.Format(OpportunityRow, 8, 1) & "</rows>")
                      Assert.Equal({"8"}, opportunities.Select(Function(o) o.id))
                      Assert.Null(form.LoadOpportunityEntity("<rows><row><id>9</id><active>1</active></row></rows>"))
                      ' An empty string is not an XML document, so it throws rather than giving an
                      ' empty list.
                      Assert.Throws(Of XmlException)(Sub() form.LoadOpportunityEntity(""))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ModifyWithANonNumericProbabilityPostsNothingButFillsTheDefaults()
        WithForm1(Sub(form)
                      form.txtOppSource.Text = ""
                      form.txtOppNotes.Text = ""
                      ' A non-numeric probability stops ModifyMonkeyOpp before it posts: it
                      ' returns an empty answer and fills errorResponse, yet it has already
                      ' replaced the empty source and notes with their defaults.
                      form.txtOppProbability.Text = "likely"
                      Dim errorResponse As String = ""
                      Dim answer = form.ModifyMonkeyOpp("lee@lansatro.example", New Security().PHPMD5Encrypt("demo"), LansaTroUrl & "/api/v1/sm.php", errorResponse)
                      Assert.Equal("", answer)
                      Assert.NotEqual("", errorResponse)
                      Assert.Equal("DorvoTec", form.txtOppSource.Text)
                      Assert.Equal("Created by DorvoTec", form.txtOppNotes.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SecurityHashesLikePhpMd5AndDecryptsWhatItEncrypts()
        Dim security As New Security()
        ' PHPMD5Encrypt must give the lower-case hex MD5 digest, as PHP's md5 does.
        Assert.Equal("5f933566e6a228758725650790720349", security.PHPMD5Encrypt("password"))
        ' A space and a non-ASCII letter check that encryptString and decryptString round-trip
        ' text exactly.
        Dim encrypted = security.encryptString("pa55 wörd")
        Assert.NotEqual("pa55 wörd", encrypted)
        Assert.Equal("pa55 wörd", security.decryptString(encrypted))
    End Sub
End Class
