<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test in its own temporary current directory, with its own clients.xml and
''' connections folder, and disposes the program's default form instances afterwards.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>Two connections, with links of all three types.</summary>
    Protected Const Office As String = "<client><name>Office</name><ipaddress>vpn.example.org</ipaddress><port>443</port><username>bob</username>" &
        "<server><servername>Desk</servername><servertype>rdp</servertype><serverfile>desk.rdp</serverfile><rdpargs>/admin</rdpargs></server>" &
        "<server><servername>Wiki</servername><servertype>html</servertype><serverfile>http://wiki</serverfile></server></client>"
    Protected Const Home As String = "<client><name>Home</name><ipaddress>10.0.0.1</ipaddress><port>1194</port><username>al</username>" &
        "<server><servername>Pi</servername><servertype>vnc</servertype><serverfile>pi.vnc</serverfile></server></client>"

    Private ReadOnly startFolder As String = Environment.CurrentDirectory
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "connections"))
        Environment.CurrentDirectory = folder
        WriteClients("")
    End Sub

    Friend ReadOnly Property Forms As Lifeline_VPN.My.MyProject.MyForms
        Get
            Return Lifeline_VPN.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Writes clients.xml with the given client elements.</summary>
    Protected Sub WriteClients(ByVal clients As String)
        File.WriteAllText("clients.xml", "<?xml version=""1.0"" encoding=""utf-8""?><clients>" & clients & "</clients>")
    End Sub

    Protected Function Clients() As XmlDocument
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load("clients.xml")
        Return xmlDoc
    End Function

    ''' <summary>Shows the Connection Editor and selects a connection and, if named, one of its links.</summary>
    Protected Function Editor(Optional ByVal connection As String = Nothing, Optional ByVal link As String = Nothing) As Lifeline_VPN.ConnectionList
        Dim form = Forms.ConnectionList
        form.Show()
        If connection IsNot Nothing Then form.ClientList.SelectedItem = connection
        If link IsNot Nothing Then form.ServerName.SelectedItem = link
        Return form
    End Function

    ''' <summary>Gives a field the focus, as a user's click does, and sets its text.</summary>
    Protected Sub Type(ByVal field As Control, ByVal text As String)
        field.Focus()
        field.Text = text
    End Sub

    ''' <summary>
    ''' Runs click and answers the dialog that it opens: reply gets the dialog form. Hands back the
    ''' text of a message box, or the title of any other dialog.
    ''' </summary>
    Protected Function Answer(ByVal click As Action, ByVal reply As Action(Of Form)) As String
        Dim shown As String = Nothing
        Dim before As New List(Of Form)
        For Each open As Form In Application.OpenForms
            If open.Visible Then before.Add(open)
        Next
        Using watch As New Timer With {.Interval = 20}
            AddHandler watch.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms
                                           If dialog.Visible And Not before.Contains(dialog) Then
                                               watch.Stop()
                                               Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                               shown = If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog)))
                                               reply(dialog)
                                               Return
                                           End If
                                       Next
                                   End Sub
            watch.Start()
            click()
        End Using
        Return shown
    End Function

    Protected Function Answer(ByVal click As Action, ByVal result As DialogResult) As String
        Return Answer(click, Sub(dialog) dialog.DialogResult = result)
    End Function

    ''' <summary>Opens the file chooser with button and uses the named file.</summary>
    Protected Sub Choose(ByVal button As Button, ByVal name As String)
        Answer(Sub() button.PerformClick(),
               Sub(dialog)
                   Forms.ConnectionFileBrowse.FileList.SelectedItem = name
                   Forms.ConnectionFileBrowse.FileBrowse.PerformClick()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.ConnectionFileBrowse = Nothing
        Forms.ConnectionList = Nothing
        Forms.Options = Nothing
        Forms.Main = Nothing
        Environment.CurrentDirectory = startFolder
        Directory.Delete(folder, True)
    End Sub
End Class
