Public Class Options
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DrawDataGrid()
    End Sub
    ''' <summary>
    ''' Fills ClientGrid with one row per client in clients.xml. name, ipaddress, port and username
    ''' are expected in every client, as ConnectionSave_Click writes them.
    ''' </summary>
    Public Sub DrawDataGrid()
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load("clients.xml")
        ClientGrid.Rows.Clear()
        For Each client As XmlNode In xmlDoc.SelectNodes("/clients/client")
            ClientGrid.Rows.Add(client.SelectSingleNode("name").InnerText, client.SelectSingleNode("ipaddress").InnerText, _
                                client.SelectSingleNode("port").InnerText, client.SelectSingleNode("username").InnerText)
        Next
    End Sub
End Class
