''' <summary>The rules and error paths of the Connection Editor that the jobs rest on.</summary>
Public Class RuleTests
    Inherits FormTest

    ''' <summary>
    ''' Clicks a save or remove button and answers the following message with OK, returning that
    ''' message's text.
    ''' </summary>
    Private Function Save(ByVal button As Button) As String
        Return Answer(Sub() button.PerformClick(), DialogResult.OK)
    End Function

    <Fact>
    Public Sub NamesWithBothQuotesAreSavedShownUpdatedAndRemoved()
        ' Each name contains both an apostrophe and a double quote. A single XPath 1.0 string
        ' literal cannot hold both, so every lookup by name has to cope with them. clients.xml
        ' starts with no clients, so //ipaddress, //server and //client can only refer to this
        ' connection.
        Const Client As String = "O'Neil ""HQ"""
        Const Link As String = "Bob's ""box"""
        ' The port is never typed here. SaveButtonsShowOnlyWithTheRequiredFields shows that an
        ' empty port hides ConnectionSave, so the editor's starting port text must be non-empty
        ' for this save to happen.
        Dim form = Editor()
        Type(form.NameField, Client)
        Type(form.IPField, "hq")
        Type(form.UsernameField, "al")
        Assert.Equal("Connection " & Client & " has been added.", Save(form.ConnectionSave))
        form.ClientList.SelectedItem = Client
        Type(form.IPField, "hq2")
        Assert.Equal("Connection " & Client & " has been updated.", Save(form.ConnectionSave))
        Assert.Equal("hq2", Clients().SelectSingleNode("//ipaddress").InnerText)
        form.ClientList.SelectedItem = Client
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, Link)
        Type(form.TypeField, "Web")
        Type(form.FileNameField, "http://box")
        Assert.Equal("Link " & Link & " has been added.", Save(form.ServerSave))
        form.ServerName.SelectedItem = Link
        Assert.Equal("http://box", form.FileNameField.Text)
        Type(form.FileNameField, "http://box2")
        Assert.Equal("Link " & Link & " has been updated.", Save(form.ServerSave))
        Assert.Equal("http://box2", Clients().SelectSingleNode("//serverfile").InnerText)
        form.ServerName.SelectedItem = Link
        Answer(Sub() form.ServerNameRemove.PerformClick(), DialogResult.Yes)
        Assert.Null(Clients().SelectSingleNode("//server"))
        form.ClientList.SelectedItem = Client
        Answer(Sub() form.ConnectionRemove.PerformClick(), DialogResult.Yes)
        Assert.Null(Clients().SelectSingleNode("//client"))
    End Sub

    <Fact>
    Public Sub UpdateRemovesEmptiedOptionalElementsAndAddsFilledOnes()
        ' The three optional fields are filled and saved, then emptied and saved again. Emptied
        ' fields must remove their elements entirely rather than leave them empty, while the
        ' server elements stay. Main.Decrypt recovers secret because both calls use the current
        ' user's protection scope.
        WriteClients(Office)
        Dim form = Editor("Office")
        Type(form.PasswordField, "secret")
        Type(form.TextBoxPostConnectionFileName, "up.sh")
        Type(form.PostConnectionArguments, "-v")
        Save(form.ConnectionSave)
        Dim client = Clients().SelectSingleNode("/clients/client")
        Assert.Equal("secret", Forms.Main.Decrypt(client("password").InnerText))
        Assert.Equal("up.sh", client("serverpostconnectionfilename").InnerText)
        Assert.Equal("-v", client("serverpostconnectionarguments").InnerText)
        form.ClientList.SelectedItem = "Office"
        Type(form.PasswordField, "")
        Type(form.TextBoxPostConnectionFileName, "")
        Type(form.PostConnectionArguments, "")
        Save(form.ConnectionSave)
        client = Clients().SelectSingleNode("/clients/client")
        Assert.Null(client("password"))
        Assert.Null(client("serverpostconnectionfilename"))
        Assert.Null(client("serverpostconnectionarguments"))
        Assert.NotNull(client("server"))
    End Sub

    <Fact>
    Public Sub RdpArgsFollowTheLinkType()
        ' A new RDP link with no args is still written with an empty rdpargs element. Emptying the
        ' args of the existing Desk instead removes the element, and filling them adds it back.
        ' Switching Desk to Web drops rdpargs and stores html. After the first switch to Desk, the
        ' form stays on Desk, so the later saves all change Desk.
        File.WriteAllText("connections/desk.rdp", "")
        WriteClients(Office)
        Dim form = Editor("Office")
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, "Desk2")
        Type(form.TypeField, "RDP")
        Choose(form.FileBrowse, "desk.rdp")
        Save(form.ServerSave)
        Assert.Equal("", Clients().SelectSingleNode("//server[servername='Desk2']/rdpargs").InnerText)
        form.ServerName.SelectedItem = "Desk"
        Type(form.RDPArgsField, "")
        Save(form.ServerSave)
        Assert.Null(Clients().SelectSingleNode("//server[servername='Desk']/rdpargs"))
        Type(form.RDPArgsField, "/console")
        Save(form.ServerSave)
        Assert.Equal("/console", Clients().SelectSingleNode("//server[servername='Desk']/rdpargs").InnerText)
        Type(form.TypeField, "Web")
        Type(form.FileNameField, "http://desk")
        Save(form.ServerSave)
        Assert.Null(Clients().SelectSingleNode("//server[servername='Desk']/rdpargs"))
        Assert.Equal("html", Clients().SelectSingleNode("//server[servername='Desk']/servertype").InnerText)
    End Sub

    <Fact>
    Public Sub SaveButtonsShowOnlyWithTheRequiredFields()
        WriteClients(Office)
        Dim form = Editor()
        Type(form.NameField, "Home")
        Type(form.IPField, "home")
        Assert.False(form.ConnectionSave.Visible)
        Type(form.UsernameField, "al")
        Assert.True(form.ConnectionSave.Visible)
        Type(form.PortField, "")
        Assert.False(form.ConnectionSave.Visible)
        form.ClientList.SelectedItem = "Office"
        form.ServerNameAdd.PerformClick()
        Type(form.DescriptionField, "Wiki")
        Type(form.TypeField, "Web")
        Assert.False(form.ServerSave.Visible)
        Type(form.FileNameField, "http://wiki")
        Assert.True(form.ServerSave.Visible)
        Type(form.DescriptionField, "")
        Assert.False(form.ServerSave.Visible)
        form.ConnectionAdd.PerformClick()
        Type(form.DescriptionField, "Wiki")
        Type(form.FileNameField, "http://wiki")
        Assert.False(form.ServerSave.Visible)
    End Sub

    <Fact>
    Public Sub TypeChoiceSetsTheLinkFields()
        WriteClients(Office)
        Dim form = Editor("Office")
        form.ServerNameAdd.PerformClick()
        Type(form.TypeField, "Web")
        Assert.Equal("http://", form.FileNameField.Text)
        Assert.False(form.FileBrowse.Visible)
        Assert.False(form.FileNameField.ReadOnly)
        Type(form.TypeField, "RDP")
        Assert.True(form.RDPArgsField.Visible)
        Assert.True(form.FileBrowse.Visible)
        Assert.True(form.FileNameField.ReadOnly)
        Type(form.TypeField, "VNC")
        Assert.False(form.RDPArgsField.Visible)
        Assert.Equal("VNC Connection File Name:", form.FilenameLabel.Text)
    End Sub

    <Fact>
    Public Sub ChooserListsTheFilesOfTheLinkType()
        ' One file per extension lets each list show which types the chooser keeps.
        For Each name In {"a.rdp", "b.vnc", "c.sh"}
            File.WriteAllText(Path.Combine("connections", name), "")
        Next
        WriteClients(Office)
        Dim form = Editor("Office")
        ' listed opens a chooser with the given button, reads its items and closes it with
        ' Button1. The items are sorted, so the order in which the directory lists files does not
        ' matter.
        Dim listed As Func(Of Button, String()) =
            Function(button)
                Dim items As String() = Nothing
                Answer(Sub() button.PerformClick(),
                       Sub(dialog)
                           items = Forms.ConnectionFileBrowse.FileList.Items.Cast(Of String)().OrderBy(Function(name) name).ToArray()
                           Forms.ConnectionFileBrowse.Button1.PerformClick()
                       End Sub)
                Return items
            End Function
        Type(form.TypeField, "RDP")
        ' FileBrowse lists only files matching the link type's extension, while ButtonFileBrowse
        ' lists every file. Once the connections folder is deleted, the chooser is expected to
        ' open with an empty list.
        Assert.Equal({"a.rdp"}, listed(form.FileBrowse))
        Type(form.TypeField, "VNC")
        Assert.Equal({"b.vnc"}, listed(form.FileBrowse))
        Assert.Equal({"a.rdp", "b.vnc", "c.sh"}, listed(form.ButtonFileBrowse))
        Directory.Delete("connections", True)
        Assert.Empty(listed(form.ButtonFileBrowse))
    End Sub
End Class
