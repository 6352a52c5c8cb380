''' <summary>One test for each job in the program, run through its own forms.</summary>
Public Class JobTests
    Inherits FormTest

    ''' <summary>Lets a test call the start's protected OnCreateMainForm.</summary>
    Private Class Start
        Inherits Lifeline_VPN.My.MyApplication
        ''' <summary>
        ''' MainWindow calls the inherited OnCreateMainForm, which sets MainForm, and hands that
        ''' form back so a test can show the window a program start creates, without the rest of the
        ''' application start running.
        ''' </summary>
        Function MainWindow() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensMainListingTheConnections()
        WriteClients(Office & Home)
        ' The window is shown before any check because Main_Load, which fills ClientList from
        ' clients.xml, runs only on the first show. Assert.Same confirms the start form is the
        ' default instance Forms.Main, so refreshes that other forms make through Forms.Main reach
        ' this same window.
        Dim window = New Start().MainWindow()
        window.Show()
        Assert.Same(Forms.Main, window)
        ' GetClientList adds names in document order, so Office comes before Home.
        Assert.Equal({"Office", "Home"}, Forms.Main.ClientList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub MainListsTheLinksOfTheSelectedConnection()
        WriteClients(Office & Home)
        Forms.Main.Show()
        ' Setting SelectedItem raises SelectedIndexChanged, which runs GetServerList. That scan
        ' sets its flag at each name element, true only when the name matches, and adds servername
        ' values while the flag holds. Office gives Desk and Wiki; switching to Home clears the
        ' list first and then gives only Pi.
        Forms.Main.ClientList.SelectedItem = "Office"
        Assert.Equal({"Desk", "Wiki"}, Forms.Main.ServerList.Items.Cast(Of String)())
        Forms.Main.ClientList.SelectedItem = "Home"
        Assert.Equal({"Pi"}, Forms.Main.ServerList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub MainOpensTheEditorListingTheConnections()
        WriteClients(Office & Home)
        Forms.Main.Show()
        ' EditorButton opens ConnectionList with ShowDialog, so the click blocks. Answer's timer
        ' finds the new visible form, returns its title because it has no msgbox_text field, and
        ' cancels it so the click returns. The default instance outlives the dialog, so its list
        ' can still be checked afterwards.
        Assert.Equal("Connection Editor", Answer(Sub() Forms.Main.EditorButton.PerformClick(), DialogResult.Cancel))
        Assert.Equal({"Office", "Home"}, Forms.ConnectionList.ClientList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub AddConnectionStoresItEncryptedAndRefreshesMainAndOptions()
        WriteClients(Office)
        ' Editor() with no arguments shows the editor with no connection chosen, and ConnectionAdd
        ' starts a new entry.
        Dim form = Editor()
        form.ConnectionAdd.PerformClick()
        Type(form.NameField, "Home")
        Type(form.IPField, "10.0.0.1")
        Type(form.PortField, "1194")
        Type(form.UsernameField, "al")
        Type(form.PasswordField, "secret")
        Type(form.TextBoxPostConnectionFileName, "up.sh")
        Type(form.PostConnectionArguments, "-v")
        ' Answer returns the message box text and presses OK. The new client is expected as the
        ' second client element, after the existing Office.
        Assert.Equal("Connection Home has been added.", Answer(Sub() form.ConnectionSave.PerformClick(), DialogResult.OK))
        Dim client = Clients().SelectSingleNode("/clients/client[2]")
        Assert.Equal("Home", client("name").InnerText)
        Assert.Equal("10.0.0.1", client("ipaddress").InnerText)
        Assert.Equal("1194", client("port").InnerText)
        Assert.Equal("al", client("username").InnerText)
        ' Only a mismatch with the plain text is checked, because Encrypt output is not the input
        ' text; RuleTests decrypts the stored value back to confirm the round trip.
        Assert.NotEqual("secret", client("password").InnerText)
        Assert.Equal("up.sh", client("serverpostconnectionfilename").InnerText)
        Assert.Equal("-v", client("serverpostconnectionarguments").InnerText)
        ' Neither Main nor Options is shown in this test, so their Load handlers never ran. These
        ' two checks pass only if saving itself refilled both default instances.
        Assert.Equal({"Office", "Home"}, Forms.Main.ClientList.Items.Cast(Of String)())
        Assert.Equal("Home", Forms.Options.ClientGrid.Rows(1).Cells(0).Value)
    End Sub
    <Fact>
    Public Sub ShowConnectionFillsItsFieldsAndLinks()
        ' The password is stored as Main.Encrypt output, which is Base64 and fits inside XML text.
        ' The editor is expected to decrypt it back to secret. The optional elements are inserted
        ' right after username.
        WriteClients(Office.Replace("<username>bob</username>", "<username>bob</username><password>" & Forms.Main.Encrypt("secret") & "</password>" &
            "<serverpostconnectionfilename>up.sh</serverpostconnectionfilename><serverpostconnectionarguments>-v</serverpostconnectionarguments>") & Home)
        Dim form = Editor("Office")
        Assert.Equal("Office", form.NameField.Text)
        Assert.Equal("vpn.example.org", form.IPField.Text)
        Assert.Equal("443", form.PortField.Text)
        Assert.Equal("bob", form.UsernameField.Text)
        Assert.Equal("secret", form.PasswordField.Text)
        Assert.Equal("up.sh", form.TextBoxPostConnectionFileName.Text)
        Assert.Equal("-v", form.PostConnectionArguments.Text)
        Assert.Equal({"Desk", "Wiki"}, form.ServerName.Items.Cast(Of String)())
        ' Showing a connection without editing it leaves the save button hidden.
        Assert.False(form.ConnectionSave.Visible)
    End Sub

    <Fact>
    Public Sub UpdateConnectionChangesTheClientInPlace()
        WriteClients(Office & Home)
        ' Only the IP changes. The checks confirm the client stays first, no second copy appears
        ' (count stays 2), and both of its server elements are kept.
        Dim form = Editor("Office")
        Type(form.IPField, "vpn2.example.org")
        Assert.Equal("Connection Office has been updated.", Answer(Sub() form.ConnectionSave.PerformClick(), DialogResult.OK))
        Dim xmlDoc = Clients()
        Assert.Equal(2, xmlDoc.SelectNodes("/clients/client").Count)
        Assert.Equal("vpn2.example.org", xmlDoc.SelectSingleNode("/clients/client[1]/ipaddress").InnerText)
        Assert.Equal(2, xmlDoc.SelectNodes("/clients/client[1]/server").Count)
    End Sub

    <Fact>
    Public Sub RemoveConnectionAfterYesOrSayWhatIsMissing()
        WriteClients(Office & Home)
        Dim form = Editor()
        ' With nothing selected, Remove only shows a prompt and the file keeps both clients. After
        ' Office is selected and Yes is answered, the editor list, Main's list and the Options
        ' grid all show Home alone, even though Main and Options were never shown.
        Assert.Equal("Please select a connection to remove.", Answer(Sub() form.ConnectionRemove.PerformClick(), DialogResult.OK))
        Assert.Equal(2, Clients().SelectNodes("/clients/client").Count)
        form.ClientList.SelectedItem = "Office"
        Assert.Equal("Are you sure you want to delete connection: Office?", Answer(Sub() form.ConnectionRemove.PerformClick(), DialogResult.Yes))
        Assert.Equal("Home", Clients().SelectSingleNode("/clients/client/name").InnerText)
        Assert.Equal(1, Clients().SelectNodes("/clients/client").Count)
        Assert.Equal({"Home"}, form.ClientList.Items.Cast(Of String)())
        Assert.Equal({"Home"}, Forms.Main.ClientList.Items.Cast(Of String)())
        Assert.Equal(1, Forms.Options.ClientGrid.Rows.Count)
    End Sub

    <Fact>
    Public Sub AddLinkAppendsAServerAndRefreshesMain()
        WriteClients(Office & Home)
        Forms.Main.Show()
        Forms.Main.ClientList.SelectedItem = "Home"
        Dim form = Editor("Home")
        ' The type is chosen by its display name, Web, and stored as html, as the servertype check
        ' below confirms.
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, "Intranet")
        Type(form.TypeField, "Web")
        Type(form.FileNameField, "http://intranet")
        Assert.Equal("Link Intranet has been added.", Answer(Sub() form.ServerSave.PerformClick(), DialogResult.OK))
        Dim server = Clients().SelectSingleNode("/clients/client[name='Home']/server[servername='Intranet']")
        Assert.Equal("html", server("servertype").InnerText)
        Assert.Equal("http://intranet", server("serverfile").InnerText)
        Assert.Equal({"Pi", "Intranet"}, form.ServerName.Items.Cast(Of String)())
        ' Main's ServerList picks up the new link because Home was selected in Main before the
        ' editor saved.
        Assert.Equal({"Pi", "Intranet"}, Forms.Main.ServerList.Items.Cast(Of String)())
        ' Cafe is typed but never saved, so adding a link to it must be refused. The server count
        ' stays 4: two in Office, Pi in Home, and Intranet.
        form.ConnectionAdd.PerformClick()
        Type(form.NameField, "Cafe")
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, "Menu")
        Type(form.TypeField, "Web")
        Type(form.FileNameField, "http://menu")
        Assert.Equal("Please save connection Cafe before adding a link.", Answer(Sub() form.ServerSave.PerformClick(), DialogResult.OK))
        Assert.Equal(4, Clients().SelectNodes("//server").Count)
    End Sub

    <Fact>
    Public Sub ShowLinkFillsItsFields()
        WriteClients(Office)
        ' The stored type rdp is shown as RDP, its args field is visible, and the description is
        ' read-only while an existing link is shown.
        Dim form = Editor("Office", "Desk")
        Assert.Equal("Desk", form.DescriptionField.Text)
        Assert.Equal("RDP", form.TypeField.Text)
        Assert.Equal("desk.rdp", form.FileNameField.Text)
        Assert.Equal("/admin", form.RDPArgsField.Text)
        Assert.True(form.RDPArgsField.Visible)
        Assert.True(form.DescriptionField.ReadOnly)
        ' Picking another link refills the fields, so Wiki's stored html is shown as Web.
        form.ServerName.SelectedItem = "Wiki"
        Assert.Equal("Web", form.TypeField.Text)
        Assert.Equal("http://wiki", form.FileNameField.Text)
    End Sub

    <Fact>
    Public Sub UpdateLinkChangesTheServerInPlace()
        WriteClients(Office)
        Dim form = Editor("Office", "Desk")
        ' Only the RDP args change. The server count staying at 2 shows the link was updated
        ' rather than added again.
        Type(form.RDPArgsField, "/console")
        Assert.Equal("Link Desk has been updated.", Answer(Sub() form.ServerSave.PerformClick(), DialogResult.OK))
        Dim xmlDoc = Clients()
        Assert.Equal(2, xmlDoc.SelectNodes("//server").Count)
        Assert.Equal("/console", xmlDoc.SelectSingleNode("//server[servername='Desk']/rdpargs").InnerText)
    End Sub

    <Fact>
    Public Sub RemoveLinkAfterYesOrSayWhatIsMissing()
        WriteClients(Office)
        Forms.Main.Show()
        Forms.Main.ClientList.SelectedItem = "Office"
        Dim form = Editor("Office")
        ' Office was selected in Main first, so after the removal Main's ServerList is expected to
        ' show only Wiki.
        Assert.Equal("Please select a link to remove.", Answer(Sub() form.ServerNameRemove.PerformClick(), DialogResult.OK))
        Assert.Equal(2, Clients().SelectNodes("//server").Count)
        form.ServerName.SelectedItem = "Desk"
        Assert.Equal("Are you sure you want to delete link: Desk?", Answer(Sub() form.ServerNameRemove.PerformClick(), DialogResult.Yes))
        Assert.Equal("Wiki", Clients().SelectSingleNode("//server/servername").InnerText)
        Assert.Equal(1, Clients().SelectNodes("//server").Count)
        Assert.Equal({"Wiki"}, form.ServerName.Items.Cast(Of String)())
        Assert.Equal({"Wiki"}, Forms.Main.ServerList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ChooseConnectionFileUsesTheChosenNameOrChangesNothing()
        ' An empty desk.rdp in the connections folder gives the chooser a file to list.
        File.WriteAllText("connections/desk.rdp", "")
        WriteClients(Office)
        Dim form = Editor("Office")
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, "Desk2")
        Type(form.TypeField, "RDP")
        Dim browse = Forms.ConnectionFileBrowse
        ' The outer Answer opens the chooser. Inside its reply, a nested Answer presses the
        ' chooser's FileBrowse with nothing selected and expects a prompt. The nested Answer's
        ' before-list already holds the chooser, so only that message box is caught. Button1 then
        ' closes the chooser without a choice, and the file name stays empty.
        Answer(Sub() form.FileBrowse.PerformClick(),
               Sub(dialog)
                   Assert.Equal("Please choose a connection file.", Answer(Sub() browse.FileBrowse.PerformClick(), DialogResult.OK))
                   browse.Button1.PerformClick()
               End Sub)
        Assert.Equal("", form.FileNameField.Text)
        ' Choose selects desk.rdp and confirms it. With description, type and file filled in,
        ' ServerSave becomes visible.
        Choose(form.FileBrowse, "desk.rdp")
        Assert.Equal("desk.rdp", form.FileNameField.Text)
        Assert.True(form.ServerSave.Visible)
    End Sub

    <Fact>
    Public Sub CloseWithUnsavedChangesAsksFirst()
        WriteClients(Office)
        Dim form = Editor("Office")
        Type(form.IPField, "vpn2.example.org")
        ' Answering No to the close question keeps the editor open. Yes closes it, and the file
        ' still holds the old IP, so closing throws away the unsaved edit.
        Assert.Equal("Are you sure you want to exit without saving the connection?", Answer(Sub() form.CloseButton.PerformClick(), DialogResult.No))
        Assert.True(form.Visible)
        Answer(Sub() form.CloseButton.PerformClick(), DialogResult.Yes)
        Assert.False(form.Visible)
        Assert.Equal("vpn.example.org", Clients().SelectSingleNode("//ipaddress").InnerText)
    End Sub

    <Fact>
    Public Sub OptionsShowsTheConnectionsInItsGrid()
        WriteClients(Office & Home)
        Forms.Main.Show()
        ' Options opens with ShowDialog and is cancelled through its title. DrawDataGrid has
        ' already filled one row per client, in the column order name, IP address, port, username.
        Assert.Equal("Options", Answer(Sub() Forms.Main.OptionsButton.PerformClick(), DialogResult.Cancel))
        Dim rows = Forms.Options.ClientGrid.Rows
        Assert.Equal(2, rows.Count)
        Assert.Equal({"Home", "10.0.0.1", "1194", "al"}, rows(1).Cells.Cast(Of DataGridViewCell)().Select(Function(cell) CStr(cell.Value)))
    End Sub
End Class
