' Drives Form1 through startup, settings, copying contacts into the quote, quote saving and window
' behaviour. Each test first seeds or clears the stored login in the per-user registry key,
' because Form1 reads it in Load. It then runs its checks inside WithForm1, which shows a fresh
' form on the shared UI thread and disposes it afterwards. A test that needs a restart calls
' WithForm1 again. Quote header values are read back through QuoteValue, which goes through the
' form's hooked application object, so those checks only work while that hook is set.
Imports DorvoTecStandIn
Imports Microsoft.Win32

Public Class Form1Tests

    <Fact>
    Public Sub StartWithStoredLoginShowsContactSearchAndHooksDorvoTec()
        StoreLogin("dana", "s3cret", "http://127.0.0.1:9", "Lee Park")
        WithForm1(Sub(form)
                      Assert.Same(form.ContactSearch, form.TabControl1.SelectedTab)
                      Assert.Equal("dana", form.txtUser.Text)
                      Assert.Equal("s3cret", form.txtPassword.Text)
                      Assert.Equal("http://127.0.0.1:9", form.txtURL.Text)
                      Assert.Equal("Lee Park", form.cboDefaultOppOwner.Text)
                      ' The label is the literal prefix followed by the stored user name, so with
                      ' no user it is just the prefix, as the next test checks.
                      Assert.Equal("User: dana", form.lblLoggedInAs.Text)
                      Assert.IsType(Of DorvoTecApplication)(form.QWAppEvents)
                  End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutStoredUserShowsSettings()
        ' Deleting the whole key, not only the user value, leaves Load with nothing stored; it
        ' then opens the settings tab so that a login can be entered first.
        ClearLogin()
        WithForm1(Sub(form)
                      Assert.Same(form.Settings, form.TabControl1.SelectedTab)
                      Assert.Equal("User: ", form.lblLoggedInAs.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSaveStoresThePasswordEncryptedAndTheNextStartReadsItBack()
        ClearLogin()
        WithForm1(Sub(form)
                      form.txtUser.Text = "sam"
                      form.txtPassword.Text = "pa55word"
                      form.txtURL.Text = "http://127.0.0.1:9"
                      form.cboDefaultOppOwner.Text = "Lee Park"
                      ' Saving writes the boxes back, updates the label and moves straight on to
                      ' contact search, as a stored login at startup would.
                      form.cmdSaveLoginDetails.PerformClick()
                      Assert.Equal("User: sam", form.lblLoggedInAs.Text)
                      Assert.Same(form.ContactSearch, form.TabControl1.SelectedTab)
                  End Sub)
        ' The raw registry value must be non-empty and must not contain the plain password, which
        ' shows it went through the encryption that the next start reverses.
        Dim stored As String = Registry.CurrentUser.OpenSubKey("Software\QWLansaTro").GetValue("Password")
        Assert.NotEqual("", stored)
        Assert.DoesNotContain("pa55word", stored)
        WithForm1(Sub(form)
                      Assert.Equal("sam", form.txtUser.Text)
                      Assert.Equal("pa55word", form.txtPassword.Text)
                      Assert.Equal("Lee Park", form.cboDefaultOppOwner.Text)
                  End Sub)
        ' A stored password that is not valid encrypted text makes the next start show an empty
        ' password box.
        Registry.CurrentUser.OpenSubKey("Software\QWLansaTro", True).SetValue("Password", "not encrypted")
        WithForm1(Sub(form) Assert.Equal("", form.txtPassword.Text))
    End Sub

    <Fact>
    Public Sub ContactButtonsCopyTheSelectedContactIntoTheQuote()
        StoreLogin("dana", "s3cret", "http://127.0.0.1:9", "")
        WithForm1(Sub(form)
                      form.WindowState = FormWindowState.Normal
                      Dim contact As New ContactEntity With {.AccountID = "77", .ContactID = "501", .Company = "Blue Fern Ltd", .Name = "Ola Berg",
                          .JobTitle = "Buyer", .AddressLine1 = "1 Quay St", .City = "Leith", .ZipCode = "EH6", .Country = "UK",
                          .Email = "ola@bluefern.example", .Phone = "555-0100", .Fax = "555-0101"}
                      ' PopulateContactsTable binds the contacts into the grid; the account id
                      ' column is hidden but its value is still carried, since SoldToCMAccountNo
                      ' gets 77 from it below.
                      form.PopulateContactsTable({contact})
                      Assert.False(form.DataGridContacts.Columns("AccountID").Visible)

                      ' With one row, that contact is the current row; Sold To copies company,
                      ' name, title, ZipCode as postal code, email and account id into the SoldTo
                      ' header fields only, so ShipTo stays empty.
                      form.cmdSoldTo.PerformClick()
                      Assert.Equal("Blue Fern Ltd", QuoteValue(form, "SoldToCompany"))
                      Assert.Equal("Ola Berg", QuoteValue(form, "SoldToContact"))
                      Assert.Equal("Buyer", QuoteValue(form, "SoldToTitle"))
                      Assert.Equal("EH6", QuoteValue(form, "SoldToPostalCode"))
                      Assert.Equal("ola@bluefern.example", QuoteValue(form, "SoldToEmail"))
                      Assert.Equal("77", QuoteValue(form, "SoldToCMAccountNo"))
                      Assert.Equal("", QuoteValue(form, "ShipToCompany"))

                      ' Ship and Bill To fill their own prefixes the same way; BillToFax shows
                      ' that Fax is copied as well.
                      form.cmdShip.PerformClick()
                      Assert.Equal("Blue Fern Ltd", QuoteValue(form, "ShipToCompany"))
                      form.cmdBillTo.PerformClick()
                      Assert.Equal("555-0101", QuoteValue(form, "BillToFax"))

                      ' The changed object is bound again so the grid shows the new company; the
                      ' all-fields button then writes the current row under all three prefixes,
                      ' which the loop checks through Company.
                      contact.Company = "Red Oak Inc"
                      form.PopulateContactsTable({contact})
                      form.cmdAllContactFields.PerformClick()
                      For Each prefix In {"SoldTo", "ShipTo", "BillTo"}
                          Assert.Equal("Red Oak Inc", QuoteValue(form, prefix & "Company"))
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub SavingTheQuoteOpensTheOpportunityFilledFromTheQuote()
        StoreLogin("lee@lansatro.example", "demo", LansaTroUrl, "")
        WithForm1(Sub(form)
                      Dim quote = form.QWAppEvents.DocFunctions
                      ' An empty opportunity record id marks the quote as unlinked, so saving must
                      ' open a blank opportunity filled from the quote instead of loading one.
                      quote.SetDocumentHeaderValue("SoldToCMOppRecID", "", False)
                      quote.SetDocumentHeaderValue("DocName", "Q-2002 Racks", False)
                      quote.SetDocumentHeaderValue("GrandTotal", "1234.5", False)
                      quote.SetDocumentHeaderValue("SoldToCompany", "Harbor Supplies", False)
                      quote.SetDocumentHeaderValue("SoldToCMAccountNo", "12", False)
                      quote.SetDocumentHeaderValue("SoldToContact", "Dana Whitfield", False)
                      quote.SetDocumentHeaderValue("SoldToEmail", "dana@harbor.example", False)
                      quote.SetDocumentHeaderValue("SoldToPhone", "555-0142", False)

                      ' SaveQuote raises the host's save event; Form1 handles it by showing itself
                      ' on the Opportunity tab.
                      DirectCast(form.QWAppEvents, DorvoTecApplication).SaveQuote()

                      Assert.True(form.Visible)
                      Assert.Same(form.Opportunity, form.TabControl1.SelectedTab)
                      Assert.Equal("", form.txtOppID.Text)
                      Assert.Equal("Q-2002 Racks", form.txtOppTitle.Text)
                      ' GrandTotal 1234.5 comes back as 1,234.50, with a group separator and two
                      ' decimals; this expects comma and point as the current culture's
                      ' separators.
                      Assert.Equal("1,234.50", form.txtAmount.Text)
                      Assert.Equal("Harbor Supplies", form.txtOppCompany.Text)
                      Assert.Equal("12", form.txtOppCompanyID.Text)
                      Assert.Equal("Dana Whitfield", form.txtOppContact.Text)
                      Assert.Equal("dana@harbor.example", form.txtOppEmail.Text)
                      Assert.Equal("555-0142", form.txtOppPhone.Text)
                      ' A new opportunity starts at probability 50, whereas a loaded one keeps its
                      ' stored value.
                      Assert.Equal("50", form.txtOppProbability.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ContactSelectionInDorvoTecBringsBackContactSearch()
        StoreLogin("dana", "s3cret", "http://127.0.0.1:9", "")
        WithForm1(Sub(form)
                      ' Starting on Settings proves that PickContact itself switches the tab, not
                      ' the startup default.
                      form.TabControl1.SelectedTab = form.Settings
                      ' The contact-selection event must make the form visible, take it out of any
                      ' minimised state and select contact search.
                      DirectCast(form.QWAppEvents, DorvoTecApplication).PickContact()
                      Assert.True(form.Visible)
                      Assert.Equal(FormWindowState.Normal, form.WindowState)
                      Assert.Same(form.ContactSearch, form.TabControl1.SelectedTab)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ClosingOnlyMinimisesAndMinimisingHides()
        StoreLogin("dana", "s3cret", "http://127.0.0.1:9", "")
        WithForm1(Sub(form)
                      form.WindowState = FormWindowState.Normal
                      Assert.True(form.Visible)
                      ' Close does not dispose the form; it minimises it, and being minimised then
                      ' hides it. WaitFor lets those window messages run for up to two seconds
                      ' before the state is read.
                      form.Close()
                      WaitFor(Function() Not form.Visible)
                      Assert.False(form.IsDisposed)
                      Assert.Equal(FormWindowState.Minimized, form.WindowState)
                      Assert.False(form.Visible)
                  End Sub)
    End Sub
End Class
