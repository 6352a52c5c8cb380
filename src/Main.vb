Public Class Main
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetClientList()
    End Sub
    ''' <summary>
    ''' Lists the connection names in clients.xml, read the way ConnectionList.GetClientList reads
    ''' them, and empties the link list.
    ''' </summary>
    Public Sub GetClientList()
        ClientList.Items.Clear()
        ServerList.Items.Clear()
        Using xmlr As XmlReader = XmlReader.Create("clients.xml")
            Do While xmlr.Read()
                If xmlr.Name = "name" Then
                    ClientList.Items.Add(xmlr.ReadString)
                End If
            Loop
        End Using
    End Sub
    ''' <summary>
    ''' Lists the servername values of the connection selected in ClientList, with the editor's
    ''' name-to-next-name scan.
    ''' </summary>
    Public Sub GetServerList()
        Dim ClientStartFlag As Boolean = False
        ServerList.Items.Clear()
        Using xmlr As XmlReader = XmlReader.Create("clients.xml")
            Do While xmlr.Read()
                If xmlr.Name = "name" Then
                    ClientStartFlag = (xmlr.ReadString = ClientList.Text)
                End If
                If ClientStartFlag = True And xmlr.Name = "servername" Then
                    ServerList.Items.Add(xmlr.ReadString)
                End If
            Loop
        End Using
    End Sub
    Private Sub ClientList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientList.SelectedIndexChanged
        GetServerList()
    End Sub
    Private Sub EditorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorButton.Click
        ConnectionList.ShowDialog()
    End Sub
    Private Sub OptionsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsButton.Click
        Options.ShowDialog()
    End Sub
    ''' <summary>
    ''' Protects text for the current user. The result is Base64, so it is safe inside XML markup.
    ''' </summary>
    Public Function Encrypt(ByVal text As String) As String
        Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(text), Nothing, DataProtectionScope.CurrentUser))
    End Function
    Public Function Decrypt(ByVal text As String) As String
        Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(text), Nothing, DataProtectionScope.CurrentUser))
    End Function
End Class
