' Edits clients.xml, which holds client elements under a clients root; each client has a name,
' ipaddress, port, username, optional encrypted password, optional post-connection file name and
' arguments, and server link children with servername, servertype, serverfile and optional
' rdpargs. The form fills itself from the file in two ways. GetClientList, GetServerList and
' ServerName_SelectedIndexChanged stream the file with XmlReader to fill the lists and fields. The
' save and remove handlers load the whole file into an XmlDocument, find nodes with XPath built
' through XPathLiteral, edit them, save, and then reload this form, Main and Options. The Save
' buttons appear only after user typing, which calls ConnectionTouched or ServerTouched, and the
' Closing handler asks before discarding when either is visible.
Imports System.Xml
Imports System.Security

Public Class ConnectionList
    ''' <summary>
    ''' Set to "serverconnection" or "postconnection" by the two browse handlers just before
    ''' ConnectionFileBrowse is shown, so code outside this class can read which browse button
    ''' opened the shared dialog.
    ''' </summary>
    Public FileBrowseType As String = ""
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Turns any string into an XPath 1.0 string literal, since XPath has no escape character. It
    ''' uses single quotes when the value has no apostrophe, double quotes when it has no double
    ''' quote, and otherwise a concat() of single-quoted pieces joined by "'". Example: it's "x"
    ''' becomes concat('it', "'", 's "x"'), and Nothing becomes ''. Every XPath query in this class
    ''' wraps user text with it, so names containing quotes still match.
    ''' </summary>
    Private Function XPathLiteral(ByVal value As String) As String
        If value Is Nothing Then value = ""
        If Not value.Contains("'") Then Return "'" & value & "'"
        If Not value.Contains("""") Then Return """" & value & """"
        Return "concat('" & value.Replace("'", "', ""'"", '") & "')"
    End Function
    ''' <summary>
    ''' Returns the whole form to a blank new-connection state, then rebuilds ClientList by
    ''' streaming clients.xml and adding the text of every element named name. Elements named
    ''' servername are not picked up because the names differ. Runs on load, on Add, and after each
    ''' connection save or removal.
    ''' </summary>
    Private Sub GetClientList()
        ClientList.Items.Clear()
        ServerName.Items.Clear()
        PortField.Text = "443"
        RDPArgsField.Visible = False
        RDPArgsLabel.Visible = False
        ConnectionSave.Visible = False
        ServerSave.Visible = False
        DescriptionField.Text = ""
        PasswordField.Text = ""
        PostConnectionArguments.Text = ""
        TypeField.Text = Nothing
        FileNameField.Text = ""
        RDPArgsField.Text = ""
        NameField.Text = ""
        IPField.Text = ""
        ' 443 is the default port for a new connection; ConnectionTouched counts it as filled, so
        ' only name, IP and username must be typed before Save appears.
        PortField.Text = "443"
        UsernameField.Text = ""
        PasswordField.Text = ""
        TextBoxPostConnectionFileName.Text = ""
        NameField.ReadOnly = False
        ' An editable name on a DimGray background marks a new-connection entry;
        ' ClientList_SelectedIndexChanged switches the background to Black when an existing
        ' connection is picked.
        NameField.BackColor = Color.DimGray
        NameField.Focus()
        Using xmlr As XmlReader = XmlReader.Create("clients.xml")
            Do While xmlr.Read()
                If xmlr.Name = "name" Then
                    ' ReadString returns the element's text and leaves the reader on its end tag,
                    ' so the next Read moves on to the following node.
                    ClientList.Items.Add(xmlr.ReadString)
                End If
            Loop
        End Using
    End Sub

    Private Sub ConnectionList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetClientList()
    End Sub
    Private Sub ConnectionAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionAdd.Click
        GetClientList()
    End Sub
    ''' <summary>
    ''' Saves the connection named in NameField. If a client with that exact name exists, its
    ''' children are rewritten in place; otherwise a new client element is appended to the root. The
    ''' name is the lookup key, so editing the name of a selected connection takes the insert branch
    ''' and leaves the old entry as it was.
    ''' </summary>
    Private Sub ConnectionSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionSave.Click
        Dim xmlDoc As New XmlDocument
        Dim Clientname As String
        xmlDoc.Load("clients.xml")
        ' Captured before GetClientList blanks NameField, so the confirmation message still shows
        ' the saved name.
        Clientname = NameField.Text
        Dim newconnection As XmlNode
        ' SelectSingleNode returns the first match, so when names repeat only the first client
        ' with that name is updated.
        newconnection = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]")

        'If selected connection is an existing connection
        If newconnection IsNot Nothing Then
            Dim newName As XmlNode
            ' The insert branch always writes name, ipaddress, port and username, so these four
            ' are set directly. InnerText escapes characters such as & and < itself, unlike the
            ' InnerXml fragments further down.
            newName = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/name")
            newName.InnerText = NameField.Text

            Dim newIP As XmlNode
            newIP = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/ipaddress")
            newIP.InnerText = IPField.Text

            Dim newPort As XmlNode
            newPort = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/port")
            newPort.InnerText = PortField.Text

            Dim newUsername As XmlNode
            newUsername = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/username")
            newUsername.InnerText = UsernameField.Text

            Dim newPassword As XmlNode
            newPassword = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/password")
            ' Each optional element follows one pattern: an empty field removes the element, and a
            ' filled field either appends a new element through a parsed fragment or overwrites
            ' the existing text. The password is stored as Main.Encrypt output and read back
            ' through Main.Decrypt in GetServerList.
            If PasswordField.Text = "" Or PasswordField.Text Is Nothing Then
                If newPassword IsNot Nothing Then
                    newconnection.RemoveChild(newPassword)
                End If
            Else
                If newPassword Is Nothing Then
                    Dim insertPassword As XmlDocumentFragment
                    insertPassword = xmlDoc.CreateDocumentFragment
                    insertPassword.InnerXml = "<password>" & Main.Encrypt(PasswordField.Text) & "</password>"
                    newconnection.AppendChild(insertPassword)
                Else
                    newPassword.InnerText = Main.Encrypt(PasswordField.Text)
                End If
            End If

            Dim newPostConnectionFile As XmlNode
            newPostConnectionFile = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/serverpostconnectionfilename")
            If TextBoxPostConnectionFileName.Text = "" Or TextBoxPostConnectionFileName.Text Is Nothing Then
                If newPostConnectionFile IsNot Nothing Then
                    newconnection.RemoveChild(newPostConnectionFile)
                End If
            Else
                If newPostConnectionFile Is Nothing Then
                    Dim insertPostConnectionFile As XmlDocumentFragment
                    insertPostConnectionFile = xmlDoc.CreateDocumentFragment
                    ' InnerXml parses its string as markup, so the text goes through
                    ' SecurityElement.Escape first; the InnerText assignment in the else branch
                    ' needs no escaping.
                    insertPostConnectionFile.InnerXml = "<serverpostconnectionfilename>" & SecurityElement.Escape(TextBoxPostConnectionFileName.Text) & "</serverpostconnectionfilename>"
                    newconnection.AppendChild(insertPostConnectionFile)
                Else
                    newPostConnectionFile.InnerText = TextBoxPostConnectionFileName.Text
                End If
            End If

            Dim newPostConnectionArguments As XmlNode
            newPostConnectionArguments = xmlDoc.SelectSingleNode("/clients/client[name=" & XPathLiteral(NameField.Text) & "]/serverpostconnectionarguments")
            If PostConnectionArguments.Text = "" Or PostConnectionArguments.Text Is Nothing Then
                If newPostConnectionArguments IsNot Nothing Then
                    newconnection.RemoveChild(newPostConnectionArguments)
                End If
            Else
                If newPostConnectionArguments Is Nothing Then
                    Dim insertPostConnectionArguments As XmlDocumentFragment
                    insertPostConnectionArguments = xmlDoc.CreateDocumentFragment
                    insertPostConnectionArguments.InnerXml = "<serverpostconnectionarguments>" & SecurityElement.Escape(PostConnectionArguments.Text) & "</serverpostconnectionarguments>"
                    newconnection.AppendChild(insertPostConnectionArguments)
                Else
                    newPostConnectionArguments.InnerText = PostConnectionArguments.Text
                End If
            End If

            ' Written back before the lists reload, because GetClientList and GetServerList read
            ' clients.xml from disk rather than this XmlDocument.
            xmlDoc.Save("clients.xml")

            GetClientList()
            MessageBox.Show("Connection " & Clientname & " has been updated.")
        Else
            Dim inserttextvar As String
            Dim insertnewconnection As XmlDocumentFragment

            ' A new entry is built as one markup string and parsed by the fragment. Each user
            ' value goes through SecurityElement.Escape, so < or & become entities. The NewLine
            ' pieces become whitespace text nodes that keep the saved file one element per line.
            inserttextvar = Environment.NewLine & "<client>" & Environment.NewLine _
                                                            & "<name>" & SecurityElement.Escape(NameField.Text) & "</name>" & Environment.NewLine _
                                                            & "<ipaddress>" & SecurityElement.Escape(IPField.Text) & "</ipaddress>" & Environment.NewLine _
                                                            & "<port>" & SecurityElement.Escape(PortField.Text) & "</port>" & Environment.NewLine _
                                                            & "<username>" & SecurityElement.Escape(UsernameField.Text) & "</username>" & Environment.NewLine

            ' An empty optional field is left out of the new element entirely, matching the update
            ' branch, which removes the element when its field is emptied.
            If PasswordField.Text = "" Or PasswordField.Text Is Nothing Then
            Else
                inserttextvar += "<password>" & Main.Encrypt(PasswordField.Text) & "</password>" & Environment.NewLine
            End If

            If TextBoxPostConnectionFileName.Text = "" Or TextBoxPostConnectionFileName.Text Is Nothing Then
            Else
                inserttextvar += "<serverpostconnectionfilename>" & SecurityElement.Escape(TextBoxPostConnectionFileName.Text) & "</serverpostconnectionfilename>" & Environment.NewLine
            End If

            If PostConnectionArguments.Text = "" Or PostConnectionArguments.Text Is Nothing Then
            Else
                inserttextvar += "<serverpostconnectionarguments>" & SecurityElement.Escape(PostConnectionArguments.Text) & "</serverpostconnectionarguments>" & Environment.NewLine
            End If


            inserttextvar += "</client>" & Environment.NewLine
            insertnewconnection = xmlDoc.CreateDocumentFragment
            insertnewconnection.InnerXml = inserttextvar
            ' DocumentElement is the clients root, so the new client becomes its last child and
            ' shows up last in ClientList.
            xmlDoc.DocumentElement.AppendChild(insertnewconnection)
            xmlDoc.Save("clients.xml")

            GetClientList()
            MessageBox.Show("Connection " & Clientname & " has been added.")
        End If

        ' Main and Options keep their own views of the connections and are refreshed after either
        ' branch.
        Main.GetClientList()
        Options.DrawDataGrid()
    End Sub
    ''' <summary>
    ''' Deletes the first client whose name equals the ClientList selection, after a Yes; an empty
    ''' ClientList.Text means nothing is selected. The file is saved and every view reloaded even
    ''' when no node matched.
    ''' </summary>
    Private Sub ConnectionRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionRemove.Click
        Dim xmlDoc As New XmlDocument
        Dim searchtext As String
        If ClientList.Text <> "" Then
            If MsgBox("Are you sure you want to delete connection: " & ClientList.Text & "?", MsgBoxStyle.YesNo, "Warning") = vbYes Then
                xmlDoc.Load("clients.xml")
                searchtext = "/clients/client[name=" & XPathLiteral(ClientList.Text) & "]"
                Dim removeNode As XmlNode = xmlDoc.SelectSingleNode(searchtext)
                If removeNode IsNot Nothing Then
                    removeNode.ParentNode.RemoveChild(removeNode)
                Else
                    MessageBox.Show("Can't find " & ClientList.Text, "Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                xmlDoc.Save("clients.xml")
                GetClientList()
                ClientList.ClearSelected()
                Main.GetClientList()
                Options.DrawDataGrid()
            End If
        Else
            MessageBox.Show("Please select a connection to remove.")
        End If
    End Sub
    ''' <summary>
    ''' Picking a client hides both Save buttons because the fields are about to be reloaded from
    ''' disk. GetServerList then fills the connection fields and link list for that name. The Black
    ''' name background distinguishes an existing entry from the DimGray one set by GetClientList.
    ''' </summary>
    Private Sub ClientList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientList.SelectedIndexChanged
        ConnectionRemove.Text = "Remove " & ClientList.Text
        ConnectionSave.Visible = False
        ServerSave.Visible = False
        NameField.ReadOnly = False
        NameField.BackColor = Color.Black
        GetServerList(ClientList.Text)
    End Sub
    ''' <summary>
    ''' Loads the chosen link by streaming clients.xml in document order. ClientStartFlag turns on
    ''' at the name element equal to NameField and off at the next name element. Inside that client,
    ''' ServerStartFlag turns on at a servername equal to the selection and off at the next
    ''' servername. Example: for a client with links L1 then L2, selecting L2 skips L1's children,
    ''' because ServerStartFlag stays false until L2's servername is read.
    ''' </summary>
    Private Sub ServerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerName.SelectedIndexChanged
        Dim ClientStartFlag As Boolean = False
        Dim ServerStartFlag As Boolean = False
        Dim StoredServerName As String = ""
        Dim ServerType As String = ""
        RDPArgsField.Text = ""
        ServerSave.Visible = False
        ' An existing link's description is read-only because ServerSave_Click and
        ' ServerNameRemove_Click look the link up by it; ServerNameAdd_Click makes it editable
        ' again for a new link.
        DescriptionField.ReadOnly = True
        DescriptionField.BackColor = Color.Black
        ServerNameRemove.Text = "Remove " & ServerName.Text


        Using xmlr As XmlReader = XmlReader.Create("clients.xml")
            Do While xmlr.Read()
                If xmlr.Name = "name" Then
                    ' Compared with NameField rather than ClientList, so the link comes from the
                    ' client whose fields GetServerList last loaded.
                    ClientStartFlag = (xmlr.ReadString = NameField.Text)
                End If
                If ClientStartFlag = True Then
                    If xmlr.Name = "servername" Then
                        StoredServerName = xmlr.ReadString
                        ServerStartFlag = (StoredServerName = ServerName.Text)
                    End If
                    If ServerStartFlag = True Then
                        DescriptionField.Text = StoredServerName
                        If xmlr.Name = "servertype" Then
                            ServerType = xmlr.ReadString
                            ' Maps the stored lowercase type to the TypeField display text, the
                            ' reverse of the mapping in ServerSave_Click. Any other stored value
                            ' leaves TypeField as it was.
                            If ServerType = "rdp" Then TypeField.Text = "RDP"
                            If ServerType = "vnc" Then TypeField.Text = "VNC"
                            If ServerType = "html" Then
                                TypeField.Text = "Web"
                                FilenameLabel.Text = "Website Address:"
                            End If
                        End If
                        If xmlr.Name = "serverfile" Then
                            FileNameField.Text = xmlr.ReadString
                        End If
                        If xmlr.Name = "rdpargs" Then
                            RDPArgsField.Text = xmlr.ReadString
                        End If

                    End If

                End If

            Loop
        End Using
        ' Runs after the scan, so the labels and browse button match the type just read.
        TypeFieldChange()
    End Sub
    ''' <summary>
    ''' Shapes the link editor for the current TypeField text. RDP and VNC use a read-only file name
    ''' filled through the browse button, Web uses an editable address, and any other value hides
    ''' the file name label and browse button. Only RDP shows the arguments field; every other value
    ''' hides it and clears its text.
    ''' </summary>
    Private Sub TypeFieldChange()
        FilenameLabel.Visible = True
        If TypeField.Text = "RDP" Then
            RDPArgsField.Visible = True
            RDPArgsLabel.Visible = True
            FilenameLabel.Text = "RDP Connection File Name:"
            FileBrowse.Visible = True
            FileNameField.BackColor = Color.Black
            FileNameField.ReadOnly = True
            ' Focus moves to the browse button because the file name box is read-only for
            ' file-based types.
            FileBrowse.Focus()

        Else
            RDPArgsField.Visible = False
            RDPArgsLabel.Visible = False
            RDPArgsField.Text = ""
        End If
        If TypeField.Text = "VNC" Then
            FilenameLabel.Text = "VNC Connection File Name:"
            FileBrowse.Visible = True
            FileNameField.BackColor = Color.Black
            FileNameField.ReadOnly = True
            FileBrowse.Focus()
        End If
        If TypeField.Text = "Web" Then
            FilenameLabel.Text = "Website Address:"
            FileBrowse.Visible = False
            FileNameField.BackColor = Color.DimGray
            FileNameField.ReadOnly = False
            If FileNameField.Text = "" Or FileNameField.Text Is Nothing Then
                FileNameField.Text = "http://"
            End If
            ' Save stays hidden until the address box is edited, because setting its text here is
            ' not a focused edit and so does not call ServerTouched.
            ServerSave.Visible = False
            FileNameField.Focus()
        End If
        If TypeField.Text <> "RDP" And TypeField.Text <> "VNC" And TypeField.Text <> "Web" Then
            FilenameLabel.Visible = False
            FileNameField.BackColor = Color.Black
            FileBrowse.Visible = False
        End If
    End Sub
    Private Sub TypeField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeField.SelectedIndexChanged
        FileNameField.Text = ""
        If TypeField.Focused Then
            ServerTouched()
        End If
        TypeFieldChange()

    End Sub
    ''' <summary>
    ''' Prepares a blank link for the connection currently in the fields. The selection is cleared
    ''' and the description made editable, so a save with a new description takes ServerSave_Click's
    ''' insert branch.
    ''' </summary>
    Private Sub ServerNameAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerNameAdd.Click
        ServerName.ClearSelected()
        DescriptionField.Text = ""
        TypeField.Text = Nothing
        FileNameField.Text = ""
        RDPArgsField.Text = ""
        DescriptionField.ReadOnly = False
        DescriptionField.BackColor = Color.DimGray
        DescriptionField.Focus()
    End Sub
    ''' <summary>
    ''' Saves a link under the client named in NameField, keyed by the description. An existing
    ''' server element with that servername is updated; otherwise a new one is built and appended to
    ''' the client. The type text is mapped to its stored lowercase form, and a value other than
    ''' RDP, VNC or Web stores an empty servertype.
    ''' </summary>
    Private Sub ServerSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerSave.Click
        Dim ServerTypeVar As String = ""
        Dim xmlDoc As New XmlDocument
        If TypeField.Text = "RDP" Then ServerTypeVar = "rdp"
        If TypeField.Text = "VNC" Then ServerTypeVar = "vnc"
        If TypeField.Text = "Web" Then ServerTypeVar = "html"

        xmlDoc.Load("clients.xml")
        Dim newserver As XmlNode
        Dim searchstring As String
        ' Example: client A with description Office gives
        ' /clients/client[name='A']/server[servername='Office']. The child lookups below append
        ' /servername, /servertype and so on to it.
        searchstring = "/clients/client[name=" & XPathLiteral(NameField.Text) & "]/server[servername=" & XPathLiteral(DescriptionField.Text) & "]"
        newserver = xmlDoc.SelectSingleNode(searchstring)

        If newserver IsNot Nothing Then
            Dim newServerName As XmlNode
            newServerName = xmlDoc.SelectSingleNode(searchstring & "/servername")
            newServerName.InnerText = DescriptionField.Text

            Dim newServerType As XmlNode
            newServerType = xmlDoc.SelectSingleNode(searchstring & "/servertype")
            newServerType.InnerText = ServerTypeVar

            Dim newServerFile As XmlNode
            newServerFile = xmlDoc.SelectSingleNode(searchstring & "/serverfile")
            newServerFile.InnerText = FileNameField.Text

            ' For RDP, rdpargs is appended when it is absent and the field is filled, overwritten
            ' when it is present and filled, and removed when the field is empty. For any other
            ' type, an existing rdpargs is removed.
            If TypeField.Text = "RDP" Then
                Dim newrdpargs As XmlNode
                newrdpargs = xmlDoc.SelectSingleNode(searchstring & "/rdpargs")
                If newrdpargs Is Nothing And RDPArgsField.Text <> "" And RDPArgsField.Text IsNot Nothing Then
                    Dim insertrdpargs As XmlDocumentFragment
                    insertrdpargs = xmlDoc.CreateDocumentFragment
                    insertrdpargs.InnerXml = "<rdpargs>" & SecurityElement.Escape(RDPArgsField.Text) & "</rdpargs>"
                    newserver.AppendChild(insertrdpargs)
                ElseIf RDPArgsField.Text <> "" And RDPArgsField.Text IsNot Nothing Then
                    newrdpargs.InnerText = RDPArgsField.Text
                Else
                    If newserver.SelectSingleNode("rdpargs") IsNot Nothing Then
                        newserver.RemoveChild(newrdpargs)
                    End If
                End If
            Else
                If newserver.SelectSingleNode("rdpargs") IsNot Nothing Then
                    newserver.RemoveChild(newserver.SelectSingleNode("rdpargs"))
                End If
            End If

            xmlDoc.Save("clients.xml")
            MessageBox.Show("Link " & DescriptionField.Text & " has been updated.")

        Else
            Dim inserttextvar As String
            Dim insertnewserver As XmlDocumentFragment

            ' An RDP link always gets an rdpargs element, even an empty one; other types get none.
            If TypeField.Text = "RDP" Then
                inserttextvar = Environment.NewLine & "<server>" & Environment.NewLine _
                                                     & "<servername>" & SecurityElement.Escape(DescriptionField.Text) & "</servername>" & Environment.NewLine _
                                                     & "<servertype>" & ServerTypeVar & "</servertype>" & Environment.NewLine _
                                                     & "<serverfile>" & SecurityElement.Escape(FileNameField.Text) & "</serverfile>" & Environment.NewLine _
                                                     & "<rdpargs>" & SecurityElement.Escape(RDPArgsField.Text) & "</rdpargs>" & Environment.NewLine _
                                                     & "</server>" & Environment.NewLine
            Else
                inserttextvar = Environment.NewLine & "<server>" & Environment.NewLine _
                                                     & "<servername>" & SecurityElement.Escape(DescriptionField.Text) & "</servername>" & Environment.NewLine _
                                                     & "<servertype>" & ServerTypeVar & "</servertype>" & Environment.NewLine _
                                                     & "<serverfile>" & SecurityElement.Escape(FileNameField.Text) & "</serverfile>" & Environment.NewLine _
                                                     & "</server>" & Environment.NewLine
            End If

            insertnewserver = xmlDoc.CreateDocumentFragment
            insertnewserver.InnerXml = inserttextvar

            ' The connection must already be in clients.xml; otherwise the link is not saved.
            searchstring = "/clients/client[name=" & XPathLiteral(NameField.Text) & "]"
            Dim clientnode As XmlNode = xmlDoc.SelectSingleNode(searchstring)
            If clientnode Is Nothing Then
                MessageBox.Show("Please save connection " & NameField.Text & " before adding a link.", "Error")
                Exit Sub
            End If
            clientnode.AppendChild(insertnewserver)
            xmlDoc.Save("clients.xml")

            ' Captured because GetServerList empties DescriptionField before the confirmation
            ' message is shown.
            Dim servernamevar As String = DescriptionField.Text
            ' Reloads the link list so the new link appears; the update branch does not reload,
            ' since the servername it is keyed by stays the same.
            GetServerList(NameField.Text)
            MessageBox.Show("Link " & servernamevar & " has been added.")
        End If

        ServerSave.Visible = False
        ' Main keeps its own list of links and is refreshed after either branch; the early Exit
        ' Sub for an unsaved connection skips this.
        Main.GetServerList()
        CloseButton.Focus()
    End Sub
    ''' <summary>
    ''' Fills the connection fields and the link list for the client named ConnectionNameStr, using
    ''' the same name-to-next-name scan as ServerName_SelectedIndexChanged. If several clients share
    ''' the name, their links are combined and later values overwrite earlier ones.
    ''' </summary>
    Private Sub GetServerList(ByVal ConnectionNameStr As String)
        ServerName.Items.Clear()
        ServerName.Text = ""
        ' ServerName is emptied and deselected before refilling, so no link stays selected from a
        ' previously loaded client.
        ServerName.ClearSelected()
        DescriptionField.Text = ""
        PasswordField.Text = ""
        TextBoxPostConnectionFileName.Text = ""
        PostConnectionArguments.Text = ""
        TypeField.Text = Nothing
        FileNameField.Text = ""
        RDPArgsField.Text = ""
        ServerNameRemove.Text = "Remove"
        DescriptionField.ReadOnly = False
        DescriptionField.BackColor = Color.DimGray
        Dim ClientStartFlag As Boolean = False
        Dim Clientname As String = ""

        Using xmlr As XmlReader = XmlReader.Create("clients.xml")
            Do While xmlr.Read()
                If xmlr.Name = "name" Then
                    Clientname = xmlr.ReadString
                    ClientStartFlag = (Clientname = ConnectionNameStr)
                End If
                If ClientStartFlag = True Then
                    NameField.Text = Clientname
                    If xmlr.Name = "servername" Then
                        ServerName.Items.Add(xmlr.ReadString)
                    End If
                    If xmlr.Name = "ipaddress" Then
                        IPField.Text = xmlr.ReadString
                    End If
                    If xmlr.Name = "port" Then
                        PortField.Text = xmlr.ReadString
                    End If
                    If xmlr.Name = "username" Then
                        UsernameField.Text = xmlr.ReadString
                    End If
                    If xmlr.Name = "password" Then
                        ' Stored passwords are Main.Encrypt output, so they pass through
                        ' Main.Decrypt before display, and ConnectionSave_Click encrypts them
                        ' again on save.
                        PasswordField.Text = Main.Decrypt(xmlr.ReadString)
                    End If
                    If xmlr.Name = "serverpostconnectionfilename" Then
                        TextBoxPostConnectionFileName.Text = xmlr.ReadString
                    End If
                    If xmlr.Name = "serverpostconnectionarguments" Then
                        PostConnectionArguments.Text = xmlr.ReadString
                    End If
                End If
            Loop
        End Using
    End Sub
    ''' <summary>
    ''' Deletes the selected link of the client in NameField after a Yes. The selection is copied
    ''' into SelectedServerName first because GetServerList clears ServerName afterwards. The file
    ''' is saved and the lists reloaded even when the link was not found.
    ''' </summary>
    Private Sub ServerNameRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerNameRemove.Click
        Dim xmlDoc As New XmlDocument
        Dim searchtext As String
        Dim SelectedServerName As String = ServerName.Text
        If SelectedServerName <> "" Then
            If MsgBox("Are you sure you want to delete link: " & SelectedServerName & "?", MsgBoxStyle.YesNo, "Warning") = vbYes Then
                xmlDoc.Load("clients.xml")

                searchtext = "/clients/client[name=" & XPathLiteral(NameField.Text) & "]/server[servername=" & XPathLiteral(SelectedServerName) & "]"
                Dim removeNode As XmlNode = xmlDoc.SelectSingleNode(searchtext)
                If removeNode IsNot Nothing Then
                    removeNode.ParentNode.RemoveChild(removeNode)
                Else
                    MessageBox.Show("Can't find " & SelectedServerName, "Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                xmlDoc.Save("clients.xml")
                GetServerList(NameField.Text)
                Main.GetServerList()
                ServerName.ClearSelected()
            End If
        Else
            MessageBox.Show("Please select a link to remove.")
        End If

    End Sub
    ''' <summary>
    ''' Both browse buttons open the same ConnectionFileBrowse dialog; FileBrowseType records which
    ''' one did, here the link's connection file.
    ''' </summary>
    Private Sub FileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileBrowse.Click
        FileBrowseType = "serverconnection"
        ConnectionFileBrowse.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the connection Save button only while name, IP, port and username are all non-empty.
    ''' Password and the post-connection fields are optional, so their handlers re-check this but
    ''' cannot enable Save on their own.
    ''' </summary>
    Sub ConnectionTouched()
        If NameField.Text <> "" And IPField.Text <> "" And PortField.Text <> "" And UsernameField.Text <> "" Then
            ConnectionSave.Visible = True
        Else
            ConnectionSave.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each TextChanged handler checks Focused, so only typing by the user counts; text set by
    ''' GetClientList and GetServerList while loading leaves the Save buttons as those methods set
    ''' them.
    ''' </summary>
    Private Sub UsernameField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsernameField.TextChanged
        If UsernameField.Focused Then
            ConnectionTouched()
        End If
    End Sub

    Private Sub NameField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameField.TextChanged
        If NameField.Focused Then
            ConnectionTouched()
        End If
    End Sub

    Private Sub IPField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPField.TextChanged
        If IPField.Focused Then
            ConnectionTouched()
        End If
    End Sub

    Sub ServerTouched()
        If DescriptionField.Text <> "" And TypeField.Text <> "" And FileNameField.Text <> "" And NameField.Text <> "" And NameField.Text IsNot Nothing Then
            ServerSave.Visible = True
        Else
            ServerSave.Visible = False
        End If
    End Sub

    Private Sub DescriptionField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionField.TextChanged
        If DescriptionField.Focused Then
            ServerTouched()
        End If
    End Sub

    Private Sub FileNameField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNameField.TextChanged
        If FileNameField.Focused Then
            ServerTouched()
        End If
    End Sub

    Private Sub PasswordField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordField.TextChanged
        If PasswordField.Focused Then
            ConnectionTouched()
        End If
    End Sub

    ''' <summary>
    ''' Each visible Save button asks once. A No keeps the editor open, and after a No to the
    ''' connection's question the link's is not asked.
    ''' </summary>
    Private Sub ConnectionList_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ConnectionSave.Visible = True Then
            If MsgBox("Are you sure you want to exit without saving the connection?", MsgBoxStyle.YesNo, "Warning") = vbYes Then
                e.Cancel = False
            Else : e.Cancel = True
            End If
        End If
        If ServerSave.Visible = True And e.Cancel = False Then
            If MsgBox("Are you sure you want to exit without saving the RDP/VNC/Web Link?", MsgBoxStyle.YesNo, "Warning") = vbYes Then
                e.Cancel = False
            Else : e.Cancel = True
            End If
        End If
    End Sub

    Private Sub PortField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortField.TextChanged
        If PortField.Focused Then
            ConnectionTouched()
        End If
    End Sub

    ''' <summary>
    ''' Editing the RDP arguments re-checks the link Save button, though the arguments themselves
    ''' are not among the required fields.
    ''' </summary>
    Private Sub RDPArgsField_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDPArgsField.TextChanged
        If RDPArgsField.Focused Then
            ServerTouched()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same dialog as FileBrowse_Click, marked postconnection so the choice is for the
    ''' connection's post-connection file.
    ''' </summary>
    Private Sub ButtonFileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFileBrowse.Click
        FileBrowseType = "postconnection"
        ConnectionFileBrowse.ShowDialog()
    End Sub

    ''' <summary>
    ''' The post-connection fields belong to the connection rather than to a link, so they re-check
    ''' ConnectionSave.
    ''' </summary>
    Private Sub TextBoxPostConnectionFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPostConnectionFileName.TextChanged
        If TextBoxPostConnectionFileName.Focused Then
            ConnectionTouched()
        End If
    End Sub

    Private Sub PostConnectionArguments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostConnectionArguments.TextChanged
        If PostConnectionArguments.Focused Then
            ConnectionTouched()
        End If
    End Sub
End Class
