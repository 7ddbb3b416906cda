' Runs as a tray window that links a desktop application, reached over COM through GetObject, to
' an XML web API. Each API call posts a root/action/data XML body with the user name and hashed
' password to the base URL plus /api/v1/sm.php. The Load functions turn the reply's row elements
' into the Statuses, Contacts and Opportunities arrays, and the Return lookups search those arrays
' by name or ID. Contact search results fill a grid, and the selected row is written into the open
' document's header. After the document is saved, the form is filled from that document and its
' matching opportunity, and the save button posts the opportunity back and stores its ID in the
' document.
Imports System.Xml

Imports System.Net
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' A tray window that fills the open DorvoTec quote from LansaTro contacts and pushes the quote
''' to LansaTro as an opportunity.
''' </summary>
Public Class Form1


    ''' <summary>
    ''' Credentials and endpoint, refreshed from the settings boxes by each load method and by the
    ''' contact search. cmdSaveOpp_Click reuses them without rereading the boxes, so a save depends
    ''' on one of those loads having run first.
    ''' </summary>
    Dim MonkeyUserName As String = ""
    Dim MonkeyPassword As String = ""
    ''' <summary>
    ''' Output of oSecurity.PHPMD5Encrypt for the password; this value, not the plain password, goes
    ''' into auth_password.
    ''' </summary>
    Dim MonkeyEncryptedPassword As String = ""
    Dim MonkeyBaseURL As String = ""
    ''' <summary>
    ''' Base URL with /api/v1/sm.php appended; every caller of the two request functions passes this
    ''' value.
    ''' </summary>
    Dim MonkeyFullyQualifiedURL As String = ""

    ''' <summary>
    ''' Used both to hash the password for requests and to encrypt and decrypt the password kept in
    ''' the registry.
    ''' </summary>
    Dim oSecurity As New Security

    ''' <summary>
    ''' Re-entry guard for SearchTheMonkeyForContact: Application.DoEvents inside it can process a
    ''' second Enter key or click while the first search still runs, and that second call is
    ''' dropped.
    ''' </summary>
    Dim GlobalActionInProgress As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so the save, contact-selection and exit handlers below fire. The header
    ''' read and cmdSaveOpp_Click go through this reference for document values rather than through
    ''' their own GetObject result.
    ''' </summary>
    Public WithEvents QWAppEvents As DorvoTec.Application

#Region "Data for combo Boxes"
    ''' <summary>
    ''' Holds only active statuses, in reply order; cboStatus shows friendlyname, while the item
    ''' value is what gets sent as the status.
    ''' </summary>
    Dim Statuses() As OppStatusEntity
    ''' <summary>
    ''' Overwritten by every contact load, both the owner list and a search, so ReturnContactID and
    ''' ReturnContactName only see the most recent load, which the search box may have filtered.
    ''' </summary>
    Dim Contacts() As ContactEntity
    ''' <summary>
    ''' Active opportunities only; set to an empty array after a failed load, so ReturnOpportunity
    ''' and ReturnCreatedOppID can loop over it once it has been loaded.
    ''' </summary>
    Dim Opportunities() As OpportunityEntity
#End Region

#Region "LansaTro API Calls"
    ''' <summary>
    ''' Posts a request carrying only an action name and the credentials, and returns the raw reply
    ''' text. On any exception it returns an empty string and puts the message in ErrorResponse; the
    ''' empty string then makes the caller's LoadXml throw, and the callers that show errors prefer
    ''' ErrorResponse when it is set.
    ''' </summary>
    Public Function GetMonkeyXMLData(ByVal MonkeyAction As String, ByVal UserName As String, ByVal EncryptedPassword As String, ByVal FullMonkeyURL As String, ByRef ErrorResponse As String) As String
        Try

            ' Cleared first so that a value left by the caller is never mistaken for this call's
            ' error.
            ErrorResponse = ""

            Dim request As WebRequest = WebRequest.Create(FullMonkeyURL)
            request.Method = "POST"

            Dim postData As String = ""
            postData = postData & "<root>"
            ' The element layout, with the auth fields inside data, is the same as in
            ' ModifyMonkeyOpp; only the action name, for example list-contacts, differs between
            ' the calls.
            postData = postData & "<action>" & MonkeyAction & "</action>"
            postData = postData & "<data>"
            ' Escape replaces &, <, >, and both quote characters with entities, so a user name
            ' such as A&B still gives well-formed XML.
            postData = postData & "<auth_username>" & System.Security.SecurityElement.Escape(UserName) & "</auth_username>"
            postData = postData & "<auth_password>" & EncryptedPassword & "</auth_password>"
            postData = postData & "</data>"
            postData = postData & "</root>"
            ' The body is encoded as UTF-8, the encoding of an XML document without a declaration.
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
            request.ContentType = "text/xml"
            ' ContentLength must be the byte count, not the string length; a character such as é
            ' takes two bytes in UTF-8.
            request.ContentLength = byteArray.Length
            Dim dataStream As Stream = request.GetRequestStream()

            ' The body must be fully written and the request stream closed before GetResponse
            ' sends the request.
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            ' GetResponse throws a WebException for HTTP error statuses, which lands in the Catch
            ' below.
            Dim response As WebResponse = request.GetResponse()
            dataStream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()

            ' Closing the reader, the stream and the response releases the connection.
            reader.Close()
            dataStream.Close()
            response.Close()

            GetMonkeyXMLData = responseFromServer

        Catch ex As Exception
            ErrorResponse = ex.Message.ToString
            GetMonkeyXMLData = ""
        End Try
    End Function
    ''' <summary>
    ''' Builds a modify-opportunity request from the opportunity tab's controls and returns the raw
    ''' reply; cmdSaveOpp_Click decides success by looking for fixed sentences in that reply. When
    ''' the document has no opportunity yet, the id element is sent empty, and a reply saying the
    ''' opportunity was created counts as success.
    ''' </summary>
    Public Function ModifyMonkeyOpp(ByVal UserName As String, ByVal EncryptedPassword As String, ByVal FullMonkeyURL As String, ByRef ErrorResponse As String) As String
        Try

            ErrorResponse = ""

            Dim request As WebRequest = WebRequest.Create(FullMonkeyURL)

            ' Blank source and notes are filled in on the form itself, so the defaults stay
            ' visible after the save.
            If txtOppSource.Text = "" Then txtOppSource.Text = "DorvoTec"

            If txtOppNotes.Text = "" Then txtOppNotes.Text = "Created by DorvoTec"
            ' Normalizes the probability, so " 050 " becomes "50". Text that is not an integer,
            ' such as 50.5 or an empty box, throws here; the request is then never sent, and
            ' ErrorResponse carries the message.
            txtOppProbability.Text = Convert.ToInt32(txtOppProbability.Text).ToString

            request.Method = "POST"

            Dim postData As String = ""
            postData = postData & "<root>"
            postData = postData & "<action>modify-opportunity</action>"
            postData = postData & "<data>"
            postData = postData & "<auth_username>" & System.Security.SecurityElement.Escape(UserName) & "</auth_username>"
            postData = postData & "<auth_password>" & EncryptedPassword & "</auth_password>"
            ' The ID is the value read from the document header, or the one found after a create.
            postData = postData & "<id>" & txtOppID.Text & "</id>"
            postData = postData & "<active>true</active>"
            postData = postData & "<title>" & System.Security.SecurityElement.Escape(txtOppTitle.Text) & "</title>"
            postData = postData & "<company>" & System.Security.SecurityElement.Escape(txtOppCompany.Text) & "</company>"
            postData = postData & "<contact>" & System.Security.SecurityElement.Escape(txtOppContact.Text) & "</contact>"
            postData = postData & "<phone>" & System.Security.SecurityElement.Escape(txtOppPhone.Text) & "</phone>"
            postData = postData & "<email>" & System.Security.SecurityElement.Escape(txtOppEmail.Text) & "</email>"
            ' Owner and status are sent as IDs looked up from the combo texts; a name missing from
            ' Contacts or Statuses gives an empty element.
            postData = postData & "<owner>" & ReturnContactID(cboOwner.Text) & "</owner>"
            postData = postData & "<source>" & System.Security.SecurityElement.Escape(txtOppSource.Text) & "</source>"
            postData = postData & "<status>" & ReturnStatusID(cboStatus.Text) & "</status>"
            postData = postData & "<probability>" & txtOppProbability.Text & "</probability>"
            ' Strips the group separators that FormatNumber added when the header was read, so
            ' 12,345.60 is sent as 12345.60.
            postData = postData & "<amount>" & Replace(txtAmount.Text, ",", "") & "</amount>"
            ' Dates are sent as eight digits with no separators: year, then month, then day, each
            ' zero-padded.
            postData = postData & "<closedate>" & dtCloseDate.Value.ToString("yyyyMMdd") & "</closedate>"
            postData = postData & "<followup>" & dtOppFollowup.Value.ToString("yyyyMMdd") & "</followup>"
            postData = postData & "<notes>" & System.Security.SecurityElement.Escape(txtOppNotes.Text) & "</notes>"
            postData = postData & "</data>"
            postData = postData & "</root>"
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
            request.ContentType = "text/xml"
            request.ContentLength = byteArray.Length
            Dim dataStream As Stream = request.GetRequestStream()

            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            Dim response As WebResponse = request.GetResponse()
            dataStream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()

            reader.Close()
            dataStream.Close()
            response.Close()

            ModifyMonkeyOpp = responseFromServer

        Catch ex As Exception
            ErrorResponse = ex.Message.ToString
            ModifyMonkeyOpp = ""
        End Try
    End Function
#End Region

#Region "Get Details from LansaTro"
    ''' <summary>
    ''' Reloads the active statuses into cboStatus and selects the last one, which stays selected
    ''' when no stored opportunity sets the status later. Failures are swallowed without a message.
    ''' </summary>
    Private Sub GetLansaTroOppStatuses()

        ' The settings boxes are reread on every load, so edited settings take effect even before
        ' they are saved.
        MonkeyUserName = txtUser.Text
        MonkeyPassword = txtPassword.Text
        MonkeyEncryptedPassword = oSecurity.PHPMD5Encrypt(MonkeyPassword)
        MonkeyBaseURL = txtURL.Text
        MonkeyFullyQualifiedURL = MonkeyBaseURL & "/api/v1/sm.php"

        Dim ActionRequired As String = "list-opportunity-status"
        Dim ErrorResponse As String
        Dim returnXMLData As String = ""
        ErrorResponse = ""
        ' Lets the form repaint before the synchronous request blocks the UI thread; the same
        ' pumping is why the search needs its re-entry guard.
        Application.DoEvents()
        returnXMLData = GetMonkeyXMLData(ActionRequired, MonkeyUserName, MonkeyEncryptedPassword, MonkeyFullyQualifiedURL, ErrorResponse)

        Try
            Statuses = LoadStatusEntity(returnXMLData)
            cboStatus.Items.Clear()
            For Each ostatus In Statuses
                cboStatus.Items.Add(ostatus.friendlyname)
            Next
            ' With an empty list this sets -1, which means no selection.
            cboStatus.SelectedIndex = cboStatus.Items.Count - 1
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills the given combo with contacts whose accountid is 1 and selects the last one, and
    ''' replaces Contacts as a side effect. LoadContactsEntity applies the contact search box
    ''' filter, so the list is only complete when that box is empty, as resetOppFormValues leaves
    ''' it.
    ''' </summary>
    Private Sub GetLansaTroUsers(ByRef oCombo As ComboBox)

        MonkeyUserName = txtUser.Text
        MonkeyPassword = txtPassword.Text
        MonkeyEncryptedPassword = oSecurity.PHPMD5Encrypt(MonkeyPassword)
        MonkeyBaseURL = txtURL.Text
        MonkeyFullyQualifiedURL = MonkeyBaseURL & "/api/v1/sm.php"

        Dim ActionRequired As String = "list-contacts"
        Dim ErrorResponse As String
        Dim returnXMLData As String = ""
        ErrorResponse = ""
        Application.DoEvents()
        returnXMLData = GetMonkeyXMLData(ActionRequired, MonkeyUserName, MonkeyEncryptedPassword, MonkeyFullyQualifiedURL, ErrorResponse)

        Try
            Contacts = LoadContactsEntity(returnXMLData, "")
            oCombo.Items.Clear()
            For Each ocontact In Contacts
                ' Only contacts with account ID "1" are offered as owners; the others stay in
                ' Contacts but are not listed.
                If ocontact.AccountID = "1" Then
                    oCombo.Items.Add(ocontact.Name)
                End If
            Next
            oCombo.SelectedIndex = oCombo.Items.Count - 1
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Replaces Opportunities with the active ones from the server, showing a message when loading
    ''' fails.
    ''' </summary>
    Private Sub GetLansaTroOpportunities()
        MonkeyUserName = txtUser.Text
        MonkeyPassword = txtPassword.Text
        MonkeyEncryptedPassword = oSecurity.PHPMD5Encrypt(MonkeyPassword)
        MonkeyBaseURL = txtURL.Text
        MonkeyFullyQualifiedURL = MonkeyBaseURL & "/api/v1/sm.php"

        Dim ActionRequired As String = "list-opportunity"
        Dim ErrorResponse As String
        Dim returnXMLData As String = ""
        ErrorResponse = ""
        Application.DoEvents()
        returnXMLData = GetMonkeyXMLData(ActionRequired, MonkeyUserName, MonkeyEncryptedPassword, MonkeyFullyQualifiedURL, ErrorResponse)

        Try
            Opportunities = LoadOpportunityEntity(returnXMLData)
        Catch ex As Exception
            Opportunities = Nothing
            ' Prefers the transport error, because after an empty reply ex only reports that
            ' LoadXml could not parse it.
            MessageBox.Show("Loading the LansaTro Opportunities Failed: " & vbCrLf & If(ErrorResponse <> "", ErrorResponse, ex.Message))
        End Try
        ' A failed or unreadable list leaves no opportunity to match, rather than Nothing or the last list.
        If Opportunities Is Nothing Then Opportunities = {}
    End Sub
    ''' <summary>
    ''' Parses each row element into an entity and keeps those whose active text is exactly "1".
    ''' LoadXml sits outside the Try, so malformed or empty XML throws to the caller. A row missing
    ''' any of the named children makes Item return Nothing, its InnerText throws, and the whole
    ''' result becomes Nothing.
    ''' </summary>
    Public Function LoadOpportunityEntity(ByVal sXML As String) As OpportunityEntity()
        Dim EntityList As New List(Of OpportunityEntity)
        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument()
        ' With no resolver, external DTDs and entities referenced by the reply are not fetched.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(sXML)
        Try
            ' GetElementsByTagName finds row elements at any depth, not only direct children of
            ' the root.
            Dim nodes As XmlNodeList = xmlDoc.GetElementsByTagName("row")
            For Each node As XmlNode In nodes
                Dim objEntity As New OpportunityEntity
                objEntity.id = node.Item("id").InnerText
                objEntity.title = node.Item("title").InnerText
                objEntity.company = node.Item("company").InnerText

                objEntity.contact = node.Item("contact").InnerText
                objEntity.phone = node.Item("phone").InnerText
                objEntity.email = node.Item("email").InnerText
                objEntity.owner = node.Item("owner").InnerText
                objEntity.companyid = node.Item("companyid").InnerText
                objEntity.source = node.Item("source").InnerText
                objEntity.status = node.Item("status").InnerText
                objEntity.probability = node.Item("probability").InnerText
                objEntity.amount = node.Item("amount").InnerText
                objEntity.closedate = node.Item("closedate").InnerText
                objEntity.followdate = node.Item("followdate").InnerText
                objEntity.notes = node.Item("notes").InnerText
                objEntity.active = node.Item("active").InnerText

                ' A row with "0" or any other text than "1" in active is dropped.
                If objEntity.active = "1" Then
                    EntityList.Add(objEntity)
                End If

            Next
            Return EntityList.ToArray()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same parse rules as LoadOpportunityEntity, applied to status rows: malformed XML
    ''' throws to the caller, a row missing a child yields Nothing, and only rows marked "1" are
    ''' returned.
    ''' </summary>
    Public Function LoadStatusEntity(ByVal sXML As String) As OppStatusEntity()
        Dim EntityList As New List(Of OppStatusEntity)
        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(sXML)
        Try
            Dim nodes As XmlNodeList = xmlDoc.GetElementsByTagName("row")
            For Each node As XmlNode In nodes
                Dim objEntity As New OppStatusEntity
                objEntity.pkey = node.Item("pkey").InnerText
                objEntity.active = node.Item("active").InnerText
                objEntity.friendlyname = node.Item("friendlyname").InnerText
                objEntity.fieldname = node.Item("fieldname").InnerText
                objEntity.item = node.Item("item").InnerText
                objEntity.itemtype = node.Item("itemtype").InnerText


                If objEntity.active = "1" Then
                    'only want to load Active Statuses
                    EntityList.Add(objEntity)
                End If

            Next
            Return EntityList.ToArray()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the action typed in txtaction and shows the reply's contacts in the grid, filtered by
    ''' the search box through LoadContactsEntity. The guard flag is cleared on both the success and
    ''' the failure path, so one failed search does not block later ones.
    ''' </summary>
    Private Sub SearchTheMonkeyForContact()
        If GlobalActionInProgress = False Then

            GlobalActionInProgress = True
            MonkeyUserName = txtUser.Text
            MonkeyPassword = txtPassword.Text
            MonkeyEncryptedPassword = oSecurity.PHPMD5Encrypt(MonkeyPassword)
            MonkeyBaseURL = txtURL.Text
            MonkeyFullyQualifiedURL = MonkeyBaseURL & "/api/v1/sm.php"

            ' The action name comes from a box on the form rather than from a fixed string.
            Dim ActionRequired As String = txtaction.Text
            Dim ErrorResponse As String
            Dim returnXMLData As String = ""
            ErrorResponse = ""
            Application.DoEvents()
            returnXMLData = GetMonkeyXMLData(ActionRequired, MonkeyUserName, MonkeyEncryptedPassword, MonkeyFullyQualifiedURL, ErrorResponse)

            Try
                ' Replaces Contacts, so after a search the owner lookups see only the contacts
                ' that matched the search.
                Contacts = LoadContactsEntity(returnXMLData, "")
                PopulateContactsTable(Contacts)
                GlobalActionInProgress = False
            Catch ex As Exception
                GlobalActionInProgress = False
                MessageBox.Show("Contact Search Failed: " & vbCrLf & If(ErrorResponse <> "", ErrorResponse, ex.Message))
            End Try
        End If
    End Sub
#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Linear, case-sensitive search for the first contact with exactly that name; duplicate names
    ''' resolve to the first, and no match returns an empty string.
    ''' </summary>
    Public Function ReturnContactID(ByVal ContactName As String) As String
        ReturnContactID = ""
        For Each ocontact In Contacts
            If ocontact.Name = ContactName Then
                Return ocontact.ContactID
            End If
        Next
    End Function
    ''' <summary>
    ''' Reverse of ReturnContactID; an owner ID outside the last loaded contacts gives an empty
    ''' string, which leaves cboOwner blank.
    ''' </summary>
    Public Function ReturnContactName(ByVal ContactID As String) As String
        ReturnContactName = ""
        For Each ocontact In Contacts
            If ocontact.ContactID = ContactID Then
                Return ocontact.Name
            End If
        Next
    End Function
    ''' <summary>
    ''' An empty ID returns Nothing without searching, so a document with no stored opportunity ID
    ''' never matches.
    ''' </summary>
    Public Function ReturnOpportunity(ByVal OppID As String) As OpportunityEntity
        ReturnOpportunity = Nothing
        If OppID <> "" Then

            For Each oopportunity In Opportunities
                If oopportunity.id = OppID Then
                    Return oopportunity
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Maps the shown friendlyname to the item value sent as the status; no match gives an empty
    ''' string.
    ''' </summary>
    Public Function ReturnStatusID(ByVal StatusName As String) As String
        ReturnStatusID = ""
        For Each ostatus In Statuses
            If ostatus.friendlyname = StatusName Then
                Return ostatus.item
            End If
        Next
    End Function
    ''' <summary>
    ''' Maps a stored status item back to its display name; a status that is not active, and so not
    ''' loaded, gives an empty string.
    ''' </summary>
    Public Function ReturnStatusName(ByVal StatusID As String) As String
        ReturnStatusName = ""
        For Each ostatus In Statuses
            If ostatus.item = StatusID Then
                Return ostatus.friendlyname
            End If
        Next
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        SearchTheMonkeyForContact()
    End Sub
    ''' <summary>
    ''' Returns a MemoryStream holding the text, encoded by StreamWriter's default UTF-8. The
    ''' position is left at the end, so a reader must seek to 0 first, and disposing the writer
    ''' would close the stream.
    ''' </summary>
    Public Function StringToStream(ByVal StringToConvert As String) As System.IO.Stream
        If String.IsNullOrEmpty(StringToConvert) Then
            Return Nothing
        End If

        Dim oStreamWriter As StreamWriter = New StreamWriter(New MemoryStream())
        oStreamWriter.Write(StringToConvert)
        oStreamWriter.Flush()
        Return oStreamWriter.BaseStream
    End Function

    ''' <summary>
    ''' Parses every row into a contact with no active filter. When SortedBy is empty, it orders the
    ''' contacts by company and drops those whose company or name, as chosen in cboSearchField, does
    ''' not contain the search box text, ignoring case. Any non-empty SortedBy returns the rows in
    ''' reply order, unfiltered. A row missing a child element throws to the caller, since nothing
    ''' here catches it.
    ''' </summary>
    Public Function LoadContactsEntity(ByVal sXML As String, ByVal SortedBy As String) As ContactEntity()
        Dim EntityList As New List(Of ContactEntity)
        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(sXML)
        Dim nodes As XmlNodeList = xmlDoc.GetElementsByTagName("row")
        For Each node As XmlNode In nodes
            Dim objEntity As New ContactEntity
            objEntity.AccountID = node.Item("accountid").InnerText
            objEntity.ContactID = node.Item("contactid").InnerText
            objEntity.Name = node.Item("name").InnerText
            objEntity.Company = node.Item("company").InnerText
            objEntity.JobTitle = node.Item("jobtitle").InnerText
            objEntity.MobilePhone = node.Item("mobile").InnerText
            objEntity.Fax = node.Item("fax").InnerText
            objEntity.AddressLine1 = node.Item("addressline1").InnerText
            objEntity.AddressLine2 = node.Item("addressline2").InnerText
            objEntity.City = node.Item("city").InnerText
            objEntity.State = node.Item("state").InnerText
            objEntity.ZipCode = node.Item("zip").InnerText
            objEntity.Country = node.Item("country").InnerText
            objEntity.web = node.Item("web").InnerText
            objEntity.Phone = node.Item("phone").InnerText
            ' The email field is filled from the username element of the reply.
            objEntity.Email = node.Item("username").InnerText

            EntityList.Add(objEntity)
        Next

        'Sort Based on SortedBy
        If SortedBy = "" Then
            'SortByCompany
            Dim OrderedList = (From p In EntityList Order By p.Company).ToList
            'Filter List Based on CName
            If txtContactSearch.Text <> "" Then
                ' Company and Name are the only search fields handled; any other choice leaves the
                ' list unfiltered.
                If cboSearchField.Text = "Company" Then
                    ' Walks backward so that removing entry n does not shift the entries still to
                    ' be checked; with three entries, removing index 2 leaves indices 0 and 1 in
                    ' place.
                    For n As Integer = OrderedList.Count - 1 To 0 Step -1
                        ' Lowering both sides makes the match case-insensitive, so a search for
                        ' "north" keeps "North Ltd".
                        If OrderedList(n).Company.ToLower.Contains(txtContactSearch.Text.ToLower) = False Then
                            OrderedList.Remove(OrderedList(n))
                        End If
                    Next
                End If
                If cboSearchField.Text = "Name" Then
                    For n As Integer = OrderedList.Count - 1 To 0 Step -1
                        If OrderedList(n).Name.ToLower.Contains(txtContactSearch.Text.ToLower) = False Then
                            OrderedList.Remove(OrderedList(n))
                        End If
                    Next
                End If
            End If

            'End Filter
            EntityList = OrderedList
            OrderedList = Nothing

        Else
            'Dont sort
        End If
        Return EntityList.ToArray()
    End Function

    ''' <summary>
    ''' A Nothing array throws in AddRange. The ID columns are hidden but kept in the table, because
    ''' UpdateDorvoTecContact reads AccountID from the bound row.
    ''' </summary>
    Public Sub PopulateContactsTable(ByVal contacts() As ContactEntity)
        Dim myList As List(Of ContactEntity) = New List(Of ContactEntity)
        myList.AddRange(contacts)
        ' The columns come from ContactEntity's public properties.
        Dim dt As DataTable = Me.ListToDataTable(Of ContactEntity)(myList)
        DataGridContacts.DataSource = dt

        DataGridContacts.Columns("AccountID").Visible = False
        DataGridContacts.Columns("ContactID").Visible = False
    End Sub

    ''' <summary>
    ''' Builds one column per public property, or per public field when the flag is set, typed like
    ''' that member. A type DataColumn rejects, such as Nullable(Of Integer), falls back to a String
    ''' column. Each row then copies every member's value by reflection.
    ''' </summary>
    Public Function ListToDataTable(Of T)(list As List(Of T), Optional useFieldsInsteadOfProperties As Boolean = False) As DataTable
        Dim dataTable = New DataTable()
        If Not useFieldsInsteadOfProperties Then
            For Each info As System.Reflection.PropertyInfo In GetType(T).GetProperties

                Try
                    dataTable.Columns.Add(New DataColumn(info.Name, info.PropertyType))
                Catch ex As Exception
                    dataTable.Columns.Add(New DataColumn(info.Name, GetType(String)))
                End Try
            Next

            For Each item In list
                Dim row As DataRow = dataTable.NewRow
                For Each info As System.Reflection.PropertyInfo In GetType(T).GetProperties
                    row(info.Name) = info.GetValue(item, Nothing)
                Next
                dataTable.Rows.Add(row)
            Next
        Else
            For Each info As System.Reflection.FieldInfo In GetType(T).GetFields

                Try
                    dataTable.Columns.Add(New DataColumn(info.Name, info.FieldType))
                Catch ex As Exception
                    dataTable.Columns.Add(New DataColumn(info.Name, GetType(String)))
                End Try
            Next

            For Each item In list
                Dim row As DataRow = dataTable.NewRow
                For Each info As System.Reflection.FieldInfo In GetType(T).GetFields
                    row(info.Name) = info.GetValue(item)
                Next
                dataTable.Rows.Add(row)
            Next
        End If

        Return dataTable
    End Function

#End Region

#Region "Form Load and Quit"
    ''' <summary>
    ''' Cancels each close that reaches the form, including the title-bar X, and minimizes instead,
    ''' which Form1_Resize turns into hiding. End in cmdExit_Click and in the exit event stops the
    ''' process without going through this handler.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Minimized
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' QWAppEvents is assigned only here. If DorvoTec is not running at startup, its events stay
    ''' unhooked for the rest of this run.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim UserName As String = ""
        Dim sPassword As String = ""
        Dim URL As String = ""
        Dim DefaultOppOwner As String = ""

        ' Selects the first search field, so the contact filter has a field to match.
        cboSearchField.SelectedIndex = 0

        NotifyIcon1.Visible = True

        ' A stored user name decides whether the first tab or the Settings tab opens; an empty
        ' name means setup is still needed.
        ReadRegistryValues(UserName, sPassword, URL, DefaultOppOwner)
        If UserName <> "" Then
            txtPassword.Text = sPassword
            txtUser.Text = UserName
            txtURL.Text = URL
            TabControl1.SelectedTab = TabControl1.TabPages.Item(0)
            cboDefaultOppOwner.Text = DefaultOppOwner
        Else
            TabControl1.SelectedTab = TabControl1.TabPages.Item("Settings")
        End If

        lblLoggedInAs.Text = "User: " & UserName

        ' The window is minimized only after a successful attach, so it stays open when events
        ' cannot be hooked.
        If IsDorvoTecRunning() Then
            Try
                QWAppEvents = GetObject(, "DorvoTec.Application")
                Me.WindowState = FormWindowState.Minimized
            Catch ex As Exception

            End Try

        Else
            MessageBox.Show("DorvoTec appears to not be Running. Events will not be enabled.")
        End If
    End Sub

    ''' <summary>
    ''' GetObject with no path returns the running instance registered under that ProgID and raises
    ''' an error when there is none; On Error Resume Next turns that error into the Nothing check
    ''' below.
    ''' </summary>
    Function IsDorvoTecRunning() As Boolean

        On Error Resume Next
        Dim QWApp

        QWApp = GetObject(, "DorvoTec.Application") 'Check for running QW
        If QWApp Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region
#Region "Update DorvoTec From Search"
    ''' <summary>
    ''' Copies the grid's current row into the document header fields named by ContactType plus a
    ''' suffix, so "SoldTo" gives SoldToCompany, SoldToCity and SoldToCMAccountNo. It needs at least
    ''' one row and a selection, and it reads CurrentRow. Only the last write passes True as the
    ''' third argument.
    ''' </summary>
    Private Sub UpdateDorvoTecContact(ByVal ContactType As String)
        If DataGridContacts.RowCount = 0 Then
            Exit Sub
        End If
        If DataGridContacts.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If IsDorvoTecRunning() Then
            Dim QWApp
            Dim DocIndex As Integer
            QWApp = GetObject(, "DorvoTec.Application")

            ' -1 means DorvoTec has no open document.
            DocIndex = QWApp.DocFunctions.GetActiveDocumentIndex()
            ' An open document is required; otherwise only a message is shown.
            If DocIndex <> -1 Then
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Company", DataGridContacts.CurrentRow.DataBoundItem("Company"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Contact", DataGridContacts.CurrentRow.DataBoundItem("Name"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Title", DataGridContacts.CurrentRow.DataBoundItem("JobTitle"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Address1", DataGridContacts.CurrentRow.DataBoundItem("AddressLine1"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Address2", DataGridContacts.CurrentRow.DataBoundItem("AddressLine2"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "City", DataGridContacts.CurrentRow.DataBoundItem("City"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "State", DataGridContacts.CurrentRow.DataBoundItem("State"), False)
                ' ZipCode goes to the PostalCode header field, and Name goes to Contact.
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "PostalCode", DataGridContacts.CurrentRow.DataBoundItem("ZipCode"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Country", DataGridContacts.CurrentRow.DataBoundItem("Country"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Email", DataGridContacts.CurrentRow.DataBoundItem("Email"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Phone", DataGridContacts.CurrentRow.DataBoundItem("Phone"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "Fax", DataGridContacts.CurrentRow.DataBoundItem("Fax"), False)
                QWApp.DocFunctions.SetDocumentHeaderValue(ContactType & "CMAccountNo", DataGridContacts.CurrentRow.DataBoundItem("AccountID"), True)
            Else
                MsgBox("There are no documents currently open in DorvoTec.", MsgBoxStyle.Critical)
            End If
            QWApp = Nothing
        Else
            MessageBox.Show("DorvoTec is not Running")
        End If
    End Sub
    ''' <summary>
    ''' Each button chooses which header group receives the selected contact.
    ''' </summary>
    Private Sub cmdSoldTo_Click(sender As System.Object, e As System.EventArgs) Handles cmdSoldTo.Click
        UpdateDorvoTecContact("SoldTo")
    End Sub
    Private Sub cmdShip_Click(sender As System.Object, e As System.EventArgs) Handles cmdShip.Click
        UpdateDorvoTecContact("ShipTo")
    End Sub
    Private Sub cmdBillTo_Click(sender As System.Object, e As System.EventArgs) Handles cmdBillTo.Click
        UpdateDorvoTecContact("BillTo")
    End Sub

#End Region
#Region "Settings and Stuff"
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        TabControl1.SelectedTab = TabControl1.TabPages.Item("Settings")
    End Sub
    ''' <summary>
    ''' Leaves the edited boxes as they are; because every load rereads them, unsaved edits still
    ''' reach the next request.
    ''' </summary>
    Private Sub cmdCancelSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelSave.Click
        TabControl1.SelectedTab = TabControl1.TabPages.Item("ContactSearch")
    End Sub
    ''' <summary>
    ''' Stores the settings, with the password encrypted by oSecurity, and updates the user label;
    ''' the default owner is stored as a name, not an ID.
    ''' </summary>
    Private Sub cmdSaveLoginDetails_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveLoginDetails.Click
        WriteRegistryValues(txtUser.Text, txtPassword.Text, txtURL.Text, cboDefaultOppOwner.Text)
        lblLoggedInAs.Text = "User: " & txtUser.Text

        TabControl1.SelectedTab = TabControl1.TabPages.Item("ContactSearch")
    End Sub
    ''' <summary>
    ''' Creates the settings key when it is absent, so a first run reads defaults instead of
    ''' failing: an empty user name and owner, and a fixed default URL. A password that cannot be
    ''' decrypted leaves sPassword as it was passed in, which is empty when called from Form1_Load.
    ''' </summary>
    Public Sub ReadRegistryValues(ByRef UserName As String, ByRef sPassword As String, ByRef URL As String, ByRef DefaultOwner As String)
        Try
            Dim regKey As Microsoft.Win32.RegistryKey

            ' Software is opened writable because CreateSubKey needs write access; CreateSubKey
            ' returns the existing key when there is one.
            regKey = Registry.CurrentUser.OpenSubKey("Software", True)
            regKey.CreateSubKey("QWLansaTro").Close()
            regKey.Close()
            regKey = Registry.CurrentUser.OpenSubKey("Software\QWLansaTro", True)

            UserName = regKey.GetValue("UserName", "")
            Try
                ' Decryption errors are caught on their own, so the remaining settings still load.
                sPassword = oSecurity.decryptString(regKey.GetValue("Password", ""))
            Catch ex As Exception

            End Try

            DefaultOwner = regKey.GetValue("DefaultOwner", "")
            URL = regKey.GetValue("URL", "http://dorvotec.lansatro.com")
            regKey.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors ReadRegistryValues, using the same key and value names; errors are shown as a
    ''' message and nothing is retried.
    ''' </summary>
    Public Sub WriteRegistryValues(ByVal UserName As String, ByVal sPassword As String, ByVal URL As String, ByVal DefaultOwner As String)
        Try
            Dim regKey As Microsoft.Win32.RegistryKey

            regKey = Registry.CurrentUser.OpenSubKey("Software", True)
            regKey.CreateSubKey("QWLansaTro").Close()
            regKey.Close()
            regKey = Registry.CurrentUser.OpenSubKey("Software\QWLansaTro", True)

            regKey.SetValue("UserName", UserName)
            regKey.SetValue("Password", oSecurity.encryptString(sPassword))
            regKey.SetValue("URL", URL)
            regKey.SetValue("DefaultOwner", DefaultOwner)

            regKey.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub txtContactSearch_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtContactSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            SearchTheMonkeyForContact()
        End If
    End Sub

    ''' <summary>
    ''' Resets the opportunity tab to defaults: probability 50, close date 30 days from now,
    ''' follow-up today. It also clears the contact search box, so that the owner-list load in
    ''' QWAppEvents_AfterSaveDocument is not filtered.
    ''' </summary>
    Public Sub resetOppFormValues()
        txtOppID.Text = ""
        txtOppTitle.Text = ""
        txtAmount.Text = ""
        txtOppCompany.Text = ""
        txtOppCompanyID.Text = ""
        txtOppContact.Text = ""
        txtOppEmail.Text = ""
        txtOppPhone.Text = ""
        txtOppProbability.Text = "50"
        txtOppSource.Text = ""
        dtCloseDate.Value = Now.AddDays(30)
        dtOppFollowup.Value = Now
        txtOppNotes.Text = ""

        txtContactSearch.Text = ""
    End Sub

    ''' <summary>
    ''' DorvoTec may raise this event off the UI thread, so the handler re-posts itself with
    ''' BeginInvoke before touching controls. The order of the steps below matters; see the notes on
    ''' each call.
    ''' </summary>
    Private Sub QWAppEvents_AfterSaveDocument(ByVal iResult As Integer) Handles QWAppEvents.AfterSaveDocument
        If Me.InvokeRequired Then
            Me.BeginInvoke(Sub() QWAppEvents_AfterSaveDocument(iResult))
        Else

            Dim tmpOppObject As OpportunityEntity = Nothing
            ' Must run before the loads: it empties the search box that would otherwise filter the
            ' owner list, and it blanks the fields that the header read then refills.
            resetOppFormValues()
            ' Has to happen before ReturnOpportunity below; it also refreshes the credential
            ' fields that cmdSaveOpp_Click later reuses.
            GetLansaTroOpportunities()
            RestoreTheForm(Me, "Opportunity")
            ' Statuses must be loaded before ReturnStatusName runs below.
            GetLansaTroOppStatuses()
            ' Reads the document header, including the stored opportunity ID used by the lookup
            ' below; with no open document the ID stays empty and no opportunity matches.
            GetDorvoTecOppInfo()
            ' Reloads the owner list and Contacts; the default owner is applied afterwards, so it
            ' replaces the last-item selection.
            GetLansaTroUsers(cboOwner)
            cboOwner.Text = cboDefaultOppOwner.Text
            ' A match overwrites the document's title and the default owner with the server's
            ' values, while company, contact, phone, email and amount stay as read from the
            ' document.
            tmpOppObject = ReturnOpportunity(txtOppID.Text)
            If tmpOppObject IsNot Nothing Then
                cboOwner.Text = ReturnContactName(tmpOppObject.owner)
                cboStatus.Text = ReturnStatusName(tmpOppObject.status)
                txtOppTitle.Text = tmpOppObject.title
                txtOppNotes.Text = tmpOppObject.notes
                txtOppProbability.Text = tmpOppObject.probability
                ' closedate and followdate are strings, so assigning them to the Date value uses
                ' VB's string-to-Date conversion under the current culture.
                dtCloseDate.Value = tmpOppObject.closedate
                dtOppFollowup.Value = tmpOppObject.followdate
                txtOppSource.Text = tmpOppObject.source
            End If
        End If
    End Sub

    ''' <summary>
    ''' A ByRef parameter cannot be used inside a lambda, so iSource is copied first. Any change the
    ''' UI-thread call makes to the copy never reaches DorvoTec.
    ''' </summary>
    Private Sub QWAppEvents_BeforeContactSelection(ByVal iType As Short, ByRef iSource As Short) Handles QWAppEvents.BeforeContactSelection
        If Me.InvokeRequired Then
            Dim tmpSource As Short = iSource
            Me.BeginInvoke(Sub() QWAppEvents_BeforeContactSelection(iType, tmpSource))
        Else

            RestoreTheForm(Me, "ContactSearch")
        End If
    End Sub

    ''' <summary>
    ''' When DorvoTec exits, End stops this process at once, without the usual form closing.
    ''' </summary>
    Private Sub QWAppEvents_AfterAppExit() Handles QWAppEvents.AfterAppExit

        If Me.InvokeRequired Then
            Me.BeginInvoke(Sub() QWAppEvents_AfterAppExit())
        Else
            End
        End If
    End Sub
    ''' <summary>
    ''' Has the same effect as the UI-thread branch of QWAppEvents_BeforeContactSelection, but has
    ''' no Handles clause.
    ''' </summary>
    Private Sub oBeforeContactSelection(iType As Short, ByRef iSource As Short)
        RestoreTheForm(Me, "ContactSearch")
    End Sub

    ''' <summary>
    ''' Makes the form visible, normal-sized and topmost, then selects a tab by its key. Nothing in
    ''' this class turns TopMost off again, and any failure is swallowed.
    ''' </summary>
    Private Sub RestoreTheForm(ByRef f As System.Windows.Forms.Form, Optional ByVal sTab As String = "ContactSearch")
        Try
            f.Visible = True
            f.WindowState = FormWindowState.Normal
            f.TopMost = True
            TabControl1.SelectedTab = TabControl1.TabPages.Item(sTab)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub NotifyIcon1_Click(sender As System.Object, e As System.EventArgs) Handles NotifyIcon1.Click
        RestoreTheForm(Me, "ContactSearch")
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        RestoreTheForm(Me, "ContactSearch")
    End Sub

    ''' <summary>
    ''' Hides the window when it is minimized, so only the tray icon remains, and shows it again for
    ''' any other state.
    ''' </summary>
    Private Sub Form1_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the sold-to header fields and the stored opportunity ID into the opportunity tab. The
    ''' active document index is checked through a fresh GetObject, while the values are read
    ''' through QWAppEvents.
    ''' </summary>
    Private Sub GetDorvoTecOppInfo()
        If IsDorvoTecRunning() Then
            Dim QWApp
            Dim DocIndex As Integer
            QWApp = GetObject(, "DorvoTec.Application")

            DocIndex = QWApp.DocFunctions.GetActiveDocumentIndex()
            If DocIndex <> -1 Then
                txtOppID.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToCMOppRecID")
                txtOppTitle.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("DocName")
                ' Two decimals with group separators, so 12345.6 becomes 12,345.60 in an en-US
                ' culture; ModifyMonkeyOpp strips the commas again.
                txtAmount.Text = FormatNumber(QWAppEvents.DocFunctions.GetDocumentHeaderValue("GrandTotal"), 2)
                txtOppCompany.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToCompany")
                txtOppCompanyID.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToCMAccountNo")
                txtOppContact.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToContact")
                txtOppEmail.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToEmail")
                txtOppPhone.Text = QWAppEvents.DocFunctions.GetDocumentHeaderValue("SoldToPhone")
            Else
                MsgBox("There are no documents currently open in DorvoTec.", MsgBoxStyle.Critical)
            End If
            QWApp = Nothing
        Else
            MessageBox.Show("DorvoTec is not Running")
        End If
    End Sub
    ''' <summary>
    ''' Posts the opportunity tab to the server and, on success, writes the opportunity ID into the
    ''' document, saves it and minimizes the window. It requires a running application with an open
    ''' document, and it uses the credentials from the last load.
    ''' </summary>
    Private Sub cmdSaveOpp_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveOpp.Click
        Dim sResponse As String = ""
        Dim sOppResponse As String = ""

        If IsDorvoTecRunning() Then
            Dim QWApp
            Dim DocIndex As Integer
            QWApp = GetObject(, "DorvoTec.Application")

            DocIndex = QWApp.DocFunctions.GetActiveDocumentIndex()
            If DocIndex <> -1 Then

                Dim sError As String = ""
                ' Uses the credential fields set by the last load, not the current settings boxes.
                sResponse = ModifyMonkeyOpp(MonkeyUserName, MonkeyEncryptedPassword, MonkeyFullyQualifiedURL, sError)

                ' Success is recognized only by these two sentences in the reply; any other reply,
                ' including an empty one after a transport error, is shown together with sError.
                If sResponse.Contains("The opportunity has been created successfully.") Or sResponse.Contains("The opportunity has been modified successfully.") Then
                    ' A new opportunity's ID is not read from the reply. The list is reloaded, and
                    ' the first active opportunity whose title equals the form's title supplies
                    ' the ID; with duplicate titles, the first in reply order wins.
                    If txtOppID.Text = "" Then
                        GetLansaTroOpportunities()
                        sOppResponse = ReturnCreatedOppID(txtOppTitle.Text)
                        txtOppID.Text = sOppResponse
                    End If
                    'save the ID on the document
                    QWAppEvents.DocFunctions.SetDocumentHeaderValue("SoldToCMOppRecID", txtOppID.Text, True)
                    QWAppEvents.DocFunctions.DocumentSave()

                    QWAppEvents.SetStatusBarMessage("Opportunity Created/Updated in LansaTro", True, True)


                    ' Minimizing hides the window through Form1_Resize.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    MessageBox.Show("Opportunity Creation Failed: " & vbCrLf & sResponse & sError)
                End If
            Else
                MsgBox("There are no documents currently open in DorvoTec.", MsgBoxStyle.Critical)
            End If
            QWApp = Nothing
        Else
            MessageBox.Show("DorvoTec is not Running")
        End If
    End Sub
    ''' <summary>
    ''' Exact, case-sensitive title match; an empty title returns an empty string without searching.
    ''' </summary>
    Public Function ReturnCreatedOppID(ByVal sName As String) As String
        ReturnCreatedOppID = ""
        If sName <> "" Then

            For Each oopportunity In Opportunities
                If oopportunity.title = sName Then
                    Return oopportunity.id
                End If
            Next
        End If
    End Function

#Region "Search Buttons"
    ''' <summary>
    ''' Double-clicking a contact fills the sold-to fields only.
    ''' </summary>
    Private Sub DataGridContacts_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridContacts.DoubleClick
        UpdateDorvoTecContact("SoldTo")
    End Sub

    ''' <summary>
    ''' Three separate calls, each rechecking the application and the document; with no open
    ''' document, the message appears three times.
    ''' </summary>
    Private Sub cmdAllContactFields_Click(sender As System.Object, e As System.EventArgs) Handles cmdAllContactFields.Click
        UpdateDorvoTecContact("SoldTo")
        UpdateDorvoTecContact("ShipTo")
        UpdateDorvoTecContact("BillTo")
    End Sub
#End Region

#Region "Close the Form"
    ''' <summary>
    ''' End stops the process at once, so Form1_FormClosing never gets to cancel it.
    ''' </summary>
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub
#End Region

#Region "Loads the LansaTro Users"
    ''' <summary>
    ''' GetLansaTroUsers selects the last item, so the owner typed before the refresh is put back
    ''' when there was one.
    ''' </summary>
    Private Sub cmdRefreshFromLansaTro_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefreshFromLansaTro.Click
        Dim tmpDefault As String = cboDefaultOppOwner.Text

        ' Also replaces Contacts, and applies whatever the contact search box currently filters.
        GetLansaTroUsers(cboDefaultOppOwner)

        If tmpDefault <> "" Then
            cboDefaultOppOwner.Text = tmpDefault
        End If

    End Sub
#End Region

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Double-clicking the picture is a second way into the Settings tab.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles PictureBox1.DoubleClick
        TabControl1.SelectedTab = TabControl1.TabPages.Item("Settings")
    End Sub
End Class
