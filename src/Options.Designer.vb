<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.ClientGrid = New System.Windows.Forms.DataGridView()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IPColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PortColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UsernameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClientGrid
        '
        Me.ClientGrid.AllowUserToAddRows = False
        Me.ClientGrid.AllowUserToDeleteRows = False
        Me.ClientGrid.BackgroundColor = System.Drawing.Color.DimGray
        Me.ClientGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.IPColumn, Me.PortColumn, Me.UsernameColumn})
        Me.ClientGrid.Location = New System.Drawing.Point(4, 4)
        Me.ClientGrid.Name = "ClientGrid"
        Me.ClientGrid.ReadOnly = True
        Me.ClientGrid.Size = New System.Drawing.Size(460, 221)
        Me.ClientGrid.TabIndex = 0
        '
        'NameColumn
        '
        Me.NameColumn.HeaderText = "Name"
        Me.NameColumn.Name = "NameColumn"
        Me.NameColumn.ReadOnly = True
        '
        'IPColumn
        '
        Me.IPColumn.HeaderText = "IP/FQDN"
        Me.IPColumn.Name = "IPColumn"
        Me.IPColumn.ReadOnly = True
        '
        'PortColumn
        '
        Me.PortColumn.HeaderText = "Port"
        Me.PortColumn.Name = "PortColumn"
        Me.PortColumn.ReadOnly = True
        '
        'UsernameColumn
        '
        Me.UsernameColumn.HeaderText = "User Name"
        Me.UsernameColumn.Name = "UsernameColumn"
        Me.UsernameColumn.ReadOnly = True
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(468, 229)
        Me.Controls.Add(Me.ClientGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Options"
        Me.Text = "Options"
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClientGrid As System.Windows.Forms.DataGridView
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IPColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PortColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UsernameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
