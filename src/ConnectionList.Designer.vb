<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServerName = New System.Windows.Forms.ListBox
        Me.ClientList = New System.Windows.Forms.ListBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ServerLabel = New System.Windows.Forms.Label
        Me.IPField = New System.Windows.Forms.TextBox
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.UsernameField = New System.Windows.Forms.TextBox
        Me.IPLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NameField = New System.Windows.Forms.TextBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.ConnectionAdd = New System.Windows.Forms.Button
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordField = New System.Windows.Forms.TextBox
        Me.ConnectionRemove = New System.Windows.Forms.Button
        Me.ConnectionSave = New System.Windows.Forms.Button
        Me.ServerNameAdd = New System.Windows.Forms.Button
        Me.ServerNameRemove = New System.Windows.Forms.Button
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.DescriptionField = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TypeLabel = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TypeField = New System.Windows.Forms.ComboBox
        Me.FileNameField = New System.Windows.Forms.TextBox
        Me.FilenameLabel = New System.Windows.Forms.Label
        Me.ServerSave = New System.Windows.Forms.Button
        Me.RDPArgsField = New System.Windows.Forms.TextBox
        Me.RDPArgsLabel = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FileBrowse = New System.Windows.Forms.Button
        Me.PortField = New System.Windows.Forms.TextBox
        Me.PortLabel = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxPostConnectionFileName = New System.Windows.Forms.TextBox
        Me.ButtonFileBrowse = New System.Windows.Forms.Button
        Me.PostConnectionArguments = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ServerName
        '
        Me.ServerName.BackColor = System.Drawing.Color.DimGray
        Me.ServerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ServerName.ForeColor = System.Drawing.Color.White
        Me.ServerName.FormattingEnabled = True
        Me.ServerName.Location = New System.Drawing.Point(372, 19)
        Me.ServerName.Name = "ServerName"
        Me.ServerName.Size = New System.Drawing.Size(171, 221)
        Me.ServerName.TabIndex = 40
        Me.ServerName.TabStop = False
        '
        'ClientList
        '
        Me.ClientList.BackColor = System.Drawing.Color.DimGray
        Me.ClientList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClientList.ForeColor = System.Drawing.Color.White
        Me.ClientList.FormattingEnabled = True
        Me.ClientList.Location = New System.Drawing.Point(4, 19)
        Me.ClientList.Name = "ClientList"
        Me.ClientList.Size = New System.Drawing.Size(167, 221)
        Me.ClientList.TabIndex = 39
        Me.ClientList.TabStop = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CloseButton.Location = New System.Drawing.Point(546, 265)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(185, 23)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Connection Name: "
        '
        'ServerLabel
        '
        Me.ServerLabel.AutoSize = True
        Me.ServerLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ServerLabel.Location = New System.Drawing.Point(370, 3)
        Me.ServerLabel.Name = "ServerLabel"
        Me.ServerLabel.Size = New System.Drawing.Size(119, 13)
        Me.ServerLabel.TabIndex = 44
        Me.ServerLabel.Text = "RDP/VNC/Web Links:"
        '
        'IPField
        '
        Me.IPField.BackColor = System.Drawing.Color.DimGray
        Me.IPField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IPField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPField.ForeColor = System.Drawing.Color.White
        Me.IPField.Location = New System.Drawing.Point(236, 36)
        Me.IPField.Name = "IPField"
        Me.IPField.Size = New System.Drawing.Size(132, 15)
        Me.IPField.TabIndex = 2
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.ForeColor = System.Drawing.Color.Yellow
        Me.UsernameLabel.Location = New System.Drawing.Point(171, 70)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(65, 13)
        Me.UsernameLabel.TabIndex = 48
        Me.UsernameLabel.Text = "User Name:"
        '
        'UsernameField
        '
        Me.UsernameField.BackColor = System.Drawing.Color.DimGray
        Me.UsernameField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.UsernameField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameField.ForeColor = System.Drawing.Color.White
        Me.UsernameField.Location = New System.Drawing.Point(236, 70)
        Me.UsernameField.Name = "UsernameField"
        Me.UsernameField.Size = New System.Drawing.Size(132, 15)
        Me.UsernameField.TabIndex = 3
        '
        'IPLabel
        '
        Me.IPLabel.AutoSize = True
        Me.IPLabel.BackColor = System.Drawing.Color.Transparent
        Me.IPLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPLabel.ForeColor = System.Drawing.Color.Yellow
        Me.IPLabel.Location = New System.Drawing.Point(171, 36)
        Me.IPLabel.Name = "IPLabel"
        Me.IPLabel.Size = New System.Drawing.Size(54, 13)
        Me.IPLabel.TabIndex = 47
        Me.IPLabel.Text = "IP/FQDN:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(171, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Connection Details:"
        '
        'NameField
        '
        Me.NameField.BackColor = System.Drawing.Color.DimGray
        Me.NameField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NameField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameField.ForeColor = System.Drawing.Color.White
        Me.NameField.Location = New System.Drawing.Point(236, 19)
        Me.NameField.Name = "NameField"
        Me.NameField.Size = New System.Drawing.Size(132, 15)
        Me.NameField.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.Yellow
        Me.NameLabel.Location = New System.Drawing.Point(171, 19)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(39, 13)
        Me.NameLabel.TabIndex = 51
        Me.NameLabel.Text = "Name:"
        '
        'ConnectionAdd
        '
        Me.ConnectionAdd.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ConnectionAdd.Location = New System.Drawing.Point(3, 242)
        Me.ConnectionAdd.Name = "ConnectionAdd"
        Me.ConnectionAdd.Size = New System.Drawing.Size(168, 23)
        Me.ConnectionAdd.TabIndex = 52
        Me.ConnectionAdd.TabStop = False
        Me.ConnectionAdd.Text = "New Connection"
        Me.ConnectionAdd.UseVisualStyleBackColor = False
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.Yellow
        Me.PasswordLabel.Location = New System.Drawing.Point(171, 87)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(59, 13)
        Me.PasswordLabel.TabIndex = 55
        Me.PasswordLabel.Text = "Password:"
        '
        'PasswordField
        '
        Me.PasswordField.BackColor = System.Drawing.Color.DimGray
        Me.PasswordField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PasswordField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordField.ForeColor = System.Drawing.Color.White
        Me.PasswordField.Location = New System.Drawing.Point(236, 87)
        Me.PasswordField.Name = "PasswordField"
        Me.PasswordField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordField.Size = New System.Drawing.Size(132, 15)
        Me.PasswordField.TabIndex = 4
        '
        'ConnectionRemove
        '
        Me.ConnectionRemove.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ConnectionRemove.Location = New System.Drawing.Point(3, 265)
        Me.ConnectionRemove.Name = "ConnectionRemove"
        Me.ConnectionRemove.Size = New System.Drawing.Size(168, 23)
        Me.ConnectionRemove.TabIndex = 57
        Me.ConnectionRemove.TabStop = False
        Me.ConnectionRemove.Text = "Remove"
        Me.ConnectionRemove.UseVisualStyleBackColor = False
        '
        'ConnectionSave
        '
        Me.ConnectionSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ConnectionSave.Location = New System.Drawing.Point(174, 265)
        Me.ConnectionSave.Name = "ConnectionSave"
        Me.ConnectionSave.Size = New System.Drawing.Size(194, 23)
        Me.ConnectionSave.TabIndex = 5
        Me.ConnectionSave.Text = "Save Connection"
        Me.ConnectionSave.UseVisualStyleBackColor = False
        '
        'ServerNameAdd
        '
        Me.ServerNameAdd.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ServerNameAdd.Location = New System.Drawing.Point(372, 242)
        Me.ServerNameAdd.Name = "ServerNameAdd"
        Me.ServerNameAdd.Size = New System.Drawing.Size(171, 23)
        Me.ServerNameAdd.TabIndex = 59
        Me.ServerNameAdd.TabStop = False
        Me.ServerNameAdd.Text = "New VNC/RDP/Web Link"
        Me.ServerNameAdd.UseVisualStyleBackColor = False
        '
        'ServerNameRemove
        '
        Me.ServerNameRemove.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ServerNameRemove.Location = New System.Drawing.Point(372, 265)
        Me.ServerNameRemove.Name = "ServerNameRemove"
        Me.ServerNameRemove.Size = New System.Drawing.Size(171, 23)
        Me.ServerNameRemove.TabIndex = 61
        Me.ServerNameRemove.TabStop = False
        Me.ServerNameRemove.Text = "Remove"
        Me.ServerNameRemove.UseVisualStyleBackColor = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.Yellow
        Me.DescriptionLabel.Location = New System.Drawing.Point(543, 19)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(69, 13)
        Me.DescriptionLabel.TabIndex = 63
        Me.DescriptionLabel.Text = "Description:"
        '
        'DescriptionField
        '
        Me.DescriptionField.BackColor = System.Drawing.Color.DimGray
        Me.DescriptionField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DescriptionField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionField.ForeColor = System.Drawing.Color.White
        Me.DescriptionField.Location = New System.Drawing.Point(613, 19)
        Me.DescriptionField.Name = "DescriptionField"
        Me.DescriptionField.Size = New System.Drawing.Size(118, 15)
        Me.DescriptionField.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(543, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "RDP/VNC/Web Link Details:"
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeLabel.ForeColor = System.Drawing.Color.Yellow
        Me.TypeLabel.Location = New System.Drawing.Point(543, 36)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(33, 13)
        Me.TypeLabel.TabIndex = 66
        Me.TypeLabel.Text = "Type:"
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(610, 31)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(3, 21)
        Me.PictureBox5.TabIndex = 70
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(552, 51)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(180, 5)
        Me.PictureBox4.TabIndex = 69
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(552, 31)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(180, 5)
        Me.PictureBox3.TabIndex = 68
        Me.PictureBox3.TabStop = False
        '
        'TypeField
        '
        Me.TypeField.BackColor = System.Drawing.Color.DimGray
        Me.TypeField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeField.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TypeField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeField.ForeColor = System.Drawing.Color.White
        Me.TypeField.FormattingEnabled = True
        Me.TypeField.Items.AddRange(New Object() {"RDP", "VNC", "Web"})
        Me.TypeField.Location = New System.Drawing.Point(610, 33)
        Me.TypeField.MaxDropDownItems = 50
        Me.TypeField.Name = "TypeField"
        Me.TypeField.Size = New System.Drawing.Size(121, 21)
        Me.TypeField.TabIndex = 8
        '
        'FileNameField
        '
        Me.FileNameField.BackColor = System.Drawing.Color.DimGray
        Me.FileNameField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FileNameField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileNameField.ForeColor = System.Drawing.Color.White
        Me.FileNameField.Location = New System.Drawing.Point(546, 70)
        Me.FileNameField.Name = "FileNameField"
        Me.FileNameField.Size = New System.Drawing.Size(185, 15)
        Me.FileNameField.TabIndex = 9
        '
        'FilenameLabel
        '
        Me.FilenameLabel.AutoSize = True
        Me.FilenameLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilenameLabel.ForeColor = System.Drawing.Color.Yellow
        Me.FilenameLabel.Location = New System.Drawing.Point(543, 57)
        Me.FilenameLabel.Name = "FilenameLabel"
        Me.FilenameLabel.Size = New System.Drawing.Size(188, 13)
        Me.FilenameLabel.TabIndex = 72
        Me.FilenameLabel.Text = "RDP/VNC File Name / Web Address:"
        '
        'ServerSave
        '
        Me.ServerSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ServerSave.Location = New System.Drawing.Point(546, 242)
        Me.ServerSave.Name = "ServerSave"
        Me.ServerSave.Size = New System.Drawing.Size(185, 23)
        Me.ServerSave.TabIndex = 11
        Me.ServerSave.TabStop = False
        Me.ServerSave.Text = "Save RDP/VNC/Web Link"
        Me.ServerSave.UseVisualStyleBackColor = False
        '
        'RDPArgsField
        '
        Me.RDPArgsField.BackColor = System.Drawing.Color.DimGray
        Me.RDPArgsField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RDPArgsField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDPArgsField.ForeColor = System.Drawing.Color.White
        Me.RDPArgsField.Location = New System.Drawing.Point(546, 127)
        Me.RDPArgsField.Name = "RDPArgsField"
        Me.RDPArgsField.Size = New System.Drawing.Size(185, 15)
        Me.RDPArgsField.TabIndex = 10
        '
        'RDPArgsLabel
        '
        Me.RDPArgsLabel.AutoSize = True
        Me.RDPArgsLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDPArgsLabel.ForeColor = System.Drawing.Color.Yellow
        Me.RDPArgsLabel.Location = New System.Drawing.Point(543, 114)
        Me.RDPArgsLabel.Name = "RDPArgsLabel"
        Me.RDPArgsLabel.Size = New System.Drawing.Size(87, 13)
        Me.RDPArgsLabel.TabIndex = 75
        Me.RDPArgsLabel.Text = "RDP Arguments"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(177, 202)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(189, 57)
        Me.TextBox1.TabIndex = 76
        Me.TextBox1.Text = "Storing VPN passwords is not recommended." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label3.Location = New System.Drawing.Point(235, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 19)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Warning!"
        '
        'FileBrowse
        '
        Me.FileBrowse.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.FileBrowse.Location = New System.Drawing.Point(546, 87)
        Me.FileBrowse.Name = "FileBrowse"
        Me.FileBrowse.Size = New System.Drawing.Size(185, 23)
        Me.FileBrowse.TabIndex = 78
        Me.FileBrowse.Text = "Select a File"
        Me.FileBrowse.UseVisualStyleBackColor = False
        '
        'PortField
        '
        Me.PortField.BackColor = System.Drawing.Color.DimGray
        Me.PortField.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PortField.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortField.ForeColor = System.Drawing.Color.White
        Me.PortField.Location = New System.Drawing.Point(236, 53)
        Me.PortField.Name = "PortField"
        Me.PortField.Size = New System.Drawing.Size(132, 15)
        Me.PortField.TabIndex = 79
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.BackColor = System.Drawing.Color.Transparent
        Me.PortLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortLabel.ForeColor = System.Drawing.Color.Yellow
        Me.PortLabel.Location = New System.Drawing.Point(171, 53)
        Me.PortLabel.Name = "PortLabel"
        Me.PortLabel.Size = New System.Drawing.Size(31, 13)
        Me.PortLabel.TabIndex = 80
        Me.PortLabel.Text = "Port:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(171, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(186, 13)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Post Connection Script/Executable:"
        '
        'TextBoxPostConnectionFileName
        '
        Me.TextBoxPostConnectionFileName.BackColor = System.Drawing.Color.DimGray
        Me.TextBoxPostConnectionFileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxPostConnectionFileName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPostConnectionFileName.ForeColor = System.Drawing.Color.White
        Me.TextBoxPostConnectionFileName.Location = New System.Drawing.Point(174, 120)
        Me.TextBoxPostConnectionFileName.Name = "TextBoxPostConnectionFileName"
        Me.TextBoxPostConnectionFileName.Size = New System.Drawing.Size(194, 15)
        Me.TextBoxPostConnectionFileName.TabIndex = 81
        '
        'ButtonFileBrowse
        '
        Me.ButtonFileBrowse.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonFileBrowse.Location = New System.Drawing.Point(174, 165)
        Me.ButtonFileBrowse.Name = "ButtonFileBrowse"
        Me.ButtonFileBrowse.Size = New System.Drawing.Size(194, 23)
        Me.ButtonFileBrowse.TabIndex = 83
        Me.ButtonFileBrowse.Text = "Select a File"
        Me.ButtonFileBrowse.UseVisualStyleBackColor = False
        '
        'PostConnectionArguments
        '
        Me.PostConnectionArguments.BackColor = System.Drawing.Color.DimGray
        Me.PostConnectionArguments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PostConnectionArguments.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostConnectionArguments.ForeColor = System.Drawing.Color.White
        Me.PostConnectionArguments.Location = New System.Drawing.Point(174, 148)
        Me.PostConnectionArguments.Name = "PostConnectionArguments"
        Me.PostConnectionArguments.Size = New System.Drawing.Size(194, 15)
        Me.PostConnectionArguments.TabIndex = 84
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(171, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(186, 13)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "Post Connection Script Arguments:"
        '
        'ConnectionList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(734, 289)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PostConnectionArguments)
        Me.Controls.Add(Me.ButtonFileBrowse)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxPostConnectionFileName)
        Me.Controls.Add(Me.PortField)
        Me.Controls.Add(Me.PortLabel)
        Me.Controls.Add(Me.FileBrowse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.RDPArgsField)
        Me.Controls.Add(Me.RDPArgsLabel)
        Me.Controls.Add(Me.ServerSave)
        Me.Controls.Add(Me.FileNameField)
        Me.Controls.Add(Me.FilenameLabel)
        Me.Controls.Add(Me.DescriptionField)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.TypeField)
        Me.Controls.Add(Me.TypeLabel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.ServerNameRemove)
        Me.Controls.Add(Me.ServerNameAdd)
        Me.Controls.Add(Me.ConnectionSave)
        Me.Controls.Add(Me.ConnectionRemove)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.PasswordField)
        Me.Controls.Add(Me.ConnectionAdd)
        Me.Controls.Add(Me.NameField)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.IPField)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.UsernameField)
        Me.Controls.Add(Me.IPLabel)
        Me.Controls.Add(Me.ServerLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ServerName)
        Me.Controls.Add(Me.ClientList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ConnectionList"
        Me.Text = "Connection Editor"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ServerName As System.Windows.Forms.ListBox
    Friend WithEvents ClientList As System.Windows.Forms.ListBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ServerLabel As System.Windows.Forms.Label
    Friend WithEvents IPField As System.Windows.Forms.TextBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameField As System.Windows.Forms.TextBox
    Friend WithEvents IPLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NameField As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ConnectionAdd As System.Windows.Forms.Button
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordField As System.Windows.Forms.TextBox
    Friend WithEvents ConnectionRemove As System.Windows.Forms.Button
    Friend WithEvents ConnectionSave As System.Windows.Forms.Button
    Friend WithEvents ServerNameAdd As System.Windows.Forms.Button
    Friend WithEvents ServerNameRemove As System.Windows.Forms.Button
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionField As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TypeField As System.Windows.Forms.ComboBox
    Friend WithEvents FileNameField As System.Windows.Forms.TextBox
    Friend WithEvents FilenameLabel As System.Windows.Forms.Label
    Friend WithEvents ServerSave As System.Windows.Forms.Button
    Friend WithEvents RDPArgsField As System.Windows.Forms.TextBox
    Friend WithEvents RDPArgsLabel As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FileBrowse As System.Windows.Forms.Button
    Friend WithEvents PortField As System.Windows.Forms.TextBox
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPostConnectionFileName As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFileBrowse As System.Windows.Forms.Button
    Friend WithEvents PostConnectionArguments As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
