<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.ClientList = New System.Windows.Forms.ListBox()
        Me.ServerList = New System.Windows.Forms.ListBox()
        Me.ClientLabel = New System.Windows.Forms.Label()
        Me.ServerLabel = New System.Windows.Forms.Label()
        Me.EditorButton = New System.Windows.Forms.Button()
        Me.OptionsButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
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
        Me.ClientList.TabIndex = 0
        '
        'ServerList
        '
        Me.ServerList.BackColor = System.Drawing.Color.DimGray
        Me.ServerList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ServerList.ForeColor = System.Drawing.Color.White
        Me.ServerList.FormattingEnabled = True
        Me.ServerList.Location = New System.Drawing.Point(174, 19)
        Me.ServerList.Name = "ServerList"
        Me.ServerList.Size = New System.Drawing.Size(171, 221)
        Me.ServerList.TabIndex = 1
        '
        'ClientLabel
        '
        Me.ClientLabel.AutoSize = True
        Me.ClientLabel.BackColor = System.Drawing.Color.Transparent
        Me.ClientLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ClientLabel.Location = New System.Drawing.Point(2, 3)
        Me.ClientLabel.Name = "ClientLabel"
        Me.ClientLabel.Size = New System.Drawing.Size(74, 13)
        Me.ClientLabel.TabIndex = 2
        Me.ClientLabel.Text = "Connections:"
        '
        'ServerLabel
        '
        Me.ServerLabel.AutoSize = True
        Me.ServerLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ServerLabel.Location = New System.Drawing.Point(172, 3)
        Me.ServerLabel.Name = "ServerLabel"
        Me.ServerLabel.Size = New System.Drawing.Size(119, 13)
        Me.ServerLabel.TabIndex = 3
        Me.ServerLabel.Text = "RDP/VNC/Web Links:"
        '
        'EditorButton
        '
        Me.EditorButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.EditorButton.Location = New System.Drawing.Point(3, 242)
        Me.EditorButton.Name = "EditorButton"
        Me.EditorButton.Size = New System.Drawing.Size(168, 23)
        Me.EditorButton.TabIndex = 4
        Me.EditorButton.Text = "Connection Editor"
        Me.EditorButton.UseVisualStyleBackColor = False
        '
        'OptionsButton
        '
        Me.OptionsButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OptionsButton.Location = New System.Drawing.Point(174, 242)
        Me.OptionsButton.Name = "OptionsButton"
        Me.OptionsButton.Size = New System.Drawing.Size(171, 23)
        Me.OptionsButton.TabIndex = 5
        Me.OptionsButton.Text = "Options"
        Me.OptionsButton.UseVisualStyleBackColor = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(348, 268)
        Me.Controls.Add(Me.OptionsButton)
        Me.Controls.Add(Me.EditorButton)
        Me.Controls.Add(Me.ServerLabel)
        Me.Controls.Add(Me.ClientLabel)
        Me.Controls.Add(Me.ServerList)
        Me.Controls.Add(Me.ClientList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "Lifeline VPN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClientList As System.Windows.Forms.ListBox
    Friend WithEvents ServerList As System.Windows.Forms.ListBox
    Friend WithEvents ClientLabel As System.Windows.Forms.Label
    Friend WithEvents ServerLabel As System.Windows.Forms.Label
    Friend WithEvents EditorButton As System.Windows.Forms.Button
    Friend WithEvents OptionsButton As System.Windows.Forms.Button
End Class
