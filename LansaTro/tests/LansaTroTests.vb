Imports DorvoTecStandIn

''' <summary>What talks to LansaTro, tested against the stand-in server and its data.json.</summary>
Public Class LansaTroTests

    ''' <summary>
    ''' Reads the Name cell of each bound row in display order, so the search's sorting is checked
    ''' too.
    ''' </summary>
    Private Shared Function GridNames(ByVal form As Form1) As String()
        Return form.DataGridContacts.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Name").Value)).ToArray()
    End Function

    Private Shared Sub PressEnter(ByVal box As TextBox)
        ' OnKeyDown is protected on Control, so reflection calls it with an Enter KeyEventArgs;
        ' that runs the box's KeyDown handlers without focus or real input.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub RefreshLoadsOnlyLansaTroUsersAndKeepsATypedOwner()
        StoreLogin("lee@lansatro.example", "demo", LansaTroUrl, "")
        WithForm1(Sub(form)
                      form.Button4.PerformClick()
                      form.cmdRefreshFromLansaTro.PerformClick()
                      Assert.Equal({"Lee Park", "Mia Rossi"}, form.cboDefaultOppOwner.Items.Cast(Of String)())
                      Assert.Equal("Mia Rossi", form.cboDefaultOppOwner.Text)

                      ' An owner that is typed in and present in the list survives a second
                      ' refresh instead of being replaced.
                      form.cboDefaultOppOwner.Text = "Lee Park"
                      form.cmdRefreshFromLansaTro.PerformClick()
                      Assert.Equal("Lee Park", form.cboDefaultOppOwner.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SearchFiltersByCompanyOrNameSortedByCompanyAndSoldToCopiesTheFoundContact()
        StoreLogin("lee@lansatro.example", "demo", LansaTroUrl, "")
        WithForm1(Sub(form)
                      form.WindowState = FormWindowState.Normal
                      ' With the search box empty, Button1 returns every contact sorted by
                      ' company, and contacts sharing a company each keep their own row.
                      form.Button1.PerformClick()
                      Assert.Equal({"Acme Tools", "Blue Fern Ltd", "Harbor Supplies", "Harbor Supplies", "LansaTro", "LansaTro", "Zenith Labs"},
                                   form.DataGridContacts.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Company").Value)))
                      Assert.False(form.DataGridContacts.Columns("AccountID").Visible)
                      Assert.False(form.DataGridContacts.Columns("ContactID").Visible)

                      form.cboSearchField.Text = "Company"
                      ' Upper-case HARBOR still matches, so the company filter ignores case.
                      form.txtContactSearch.Text = "HARBOR"
                      form.Button1.PerformClick()
                      Assert.Equal({"Dana Whitfield", "Omar Haddad"}, GridNames(form))

                      form.cboSearchField.Text = "Name"
                      form.txtContactSearch.Text = "acme"
                      ' Enter searches as Button1 does; searching Name for acme finds only the
                      ' contact whose name contains it, not those whose company does.
                      PressEnter(form.txtContactSearch)
                      Assert.Equal({"Sam Acme"}, GridNames(form))

                      form.cboSearchField.Text = "Company"
                      form.txtContactSearch.Text = "harbor"
                      form.Button1.PerformClick()
                      ' Rows(1) is the second Harbor row after sorting; making its cell current
                      ' makes it the row that Sold To copies, including the company's account id
                      ' 12.
                      form.DataGridContacts.CurrentCell = form.DataGridContacts.Rows(1).Cells("Name")
                      form.cmdSoldTo.PerformClick()
                      Assert.Equal("Omar Haddad", QuoteValue(form, "SoldToContact"))
                      Assert.Equal("omar@harborsupplies.example", QuoteValue(form, "SoldToEmail"))
                      Assert.Equal("12", QuoteValue(form, "SoldToCMAccountNo"))

                      ' A wrong password empties the grid instead of keeping the earlier results.
                      form.txtPassword.Text = "wrong"
                      form.Button1.PerformClick()
                      Assert.Equal(0, form.DataGridContacts.RowCount)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SavingAQuoteOfAnExistingOpportunityShowsThatOpportunity()
        StoreLogin("lee@lansatro.example", "demo", LansaTroUrl, "Lee Park")
        WithForm1(Sub(form)
                      form.QWAppEvents.DocFunctions.SetDocumentHeaderValue("SoldToCMOppRecID", "501", False)
                      DirectCast(form.QWAppEvents, DorvoTecApplication).SaveQuote()

                      Assert.Same(form.Opportunity, form.TabControl1.SelectedTab)
                      Assert.Equal({"Prospecting", "Proposal Sent", "Won"}, form.cboStatus.Items.Cast(Of String)())
                      Assert.Equal("501", form.txtOppID.Text)
                      Assert.Equal("Mia Rossi", form.cboOwner.Text)
                      Assert.Equal("Proposal Sent", form.cboStatus.Text)
                      Assert.Equal("Harbor Supplies server room", form.txtOppTitle.Text)
                      Assert.Equal("Wants a second quote for racks.", form.txtOppNotes.Text)
                      Assert.Equal("70", form.txtOppProbability.Text)
                      Assert.Equal(New Date(2027, 3, 31), form.dtCloseDate.Value.Date)
                      Assert.Equal(New Date(2027, 1, 15), form.dtOppFollowup.Value.Date)
                      Assert.Equal("Trade show", form.txtOppSource.Text)

                      ' The URL is read from the box at call time, not from the registry. With an
                      ' address that has no server, the load shows exactly one message box and
                      ' falls back to the quote: the id stays 501 and the title becomes DocName.
                      form.txtURL.Text = "http://127.0.0.1:9"
                      Assert.Equal(1, AnswerMessageBoxes(Sub() DirectCast(form.QWAppEvents, DorvoTecApplication).SaveQuote()))
                      Assert.Equal("501", form.txtOppID.Text)
                      Assert.Equal(QuoteValue(form, "DocName"), form.txtOppTitle.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub OpportunitySaveCreatesItInLansaTroWritesItsIdIntoTheQuoteAndASecondSaveModifiesIt()
        StoreLogin("lee@lansatro.example", "demo", LansaTroUrl, "Lee Park")
        WithForm1(Sub(form)
                      Dim dorvoTec = DirectCast(form.QWAppEvents, DorvoTecApplication)
                      Dim quote = DirectCast(form.QWAppEvents.DocFunctions, Quote)
                      ' An empty id makes the first save a create, and the ampersand and non-ASCII
                      ' letter check that such a title reaches the server and comes back
                      ' unchanged.
                      quote.SetDocumentHeaderValue("SoldToCMOppRecID", "", False)
                      quote.SetDocumentHeaderValue("DocName", "Q-7001 Firewall & Café rack", False)
                      dorvoTec.SaveQuote()
                      form.cboStatus.Text = "Won"
                      ' A successful save shows no message box.
                      Assert.Equal(0, AnswerMessageBoxes(Sub() form.cmdSaveOpp.PerformClick()))

                      ' The server's numeric id is written into the quote header, the id box and
                      ' quote.Saved, and the host's status bar reports the save.
                      Dim newId = QuoteValue(form, "SoldToCMOppRecID")
                      Assert.Matches("^[0-9]+$", newId)
                      Assert.Equal(newId, form.txtOppID.Text)
                      Assert.Equal(newId, quote.Saved("SoldToCMOppRecID"))
                      Assert.Equal("Opportunity Created/Updated in LansaTro", dorvoTec.Window.StatusBar.Text)
                      ' After saving, the form hides itself; WaitFor allows up to two seconds for
                      ' that.
                      WaitFor(Function() Not form.Visible)
                      Assert.False(form.Visible)

                      ' The quote now holds the id, so SaveQuote loads the created record with the
                      ' chosen status and the default owner.
                      dorvoTec.SaveQuote()
                      Assert.Equal(newId, form.txtOppID.Text)
                      Assert.Equal("Won", form.cboStatus.Text)
                      Assert.Equal("Lee Park", form.cboOwner.Text)
                      form.txtOppTitle.Text = "Q-7001 Firewall & Café rack, revised"
                      ' With an id present the save modifies rather than creates, so the id in the
                      ' quote is unchanged and a reload shows the revised title.
                      form.cmdSaveOpp.PerformClick()
                      Assert.Equal(newId, QuoteValue(form, "SoldToCMOppRecID"))
                      dorvoTec.SaveQuote()
                      Assert.Equal("Q-7001 Firewall & Café rack, revised", form.txtOppTitle.Text)
                  End Sub)
    End Sub
End Class
