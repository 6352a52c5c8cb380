<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionFileBrowse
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
        Me.FileList = New System.Windows.Forms.ListBox()
        Me.FileListLabel = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FileBrowse = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'FileList
        '
        Me.FileList.BackColor = System.Drawing.Color.DimGray
        Me.FileList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FileList.ForeColor = System.Drawing.Color.White
        Me.FileList.FormattingEnabled = True
        Me.FileList.Location = New System.Drawing.Point(3, 19)
        Me.FileList.Name = "FileList"
        Me.FileList.Size = New System.Drawing.Size(191, 262)
        Me.FileList.TabIndex = 0
        '
        'FileListLabel
        '
        Me.FileListLabel.AutoSize = True
        Me.FileListLabel.BackColor = System.Drawing.Color.Transparent
        Me.FileListLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileListLabel.ForeColor = System.Drawing.Color.Yellow
        Me.FileListLabel.Location = New System.Drawing.Point(0, 3)
        Me.FileListLabel.Name = "FileListLabel"
        Me.FileListLabel.Size = New System.Drawing.Size(68, 13)
        Me.FileListLabel.TabIndex = 50
        Me.FileListLabel.Text = "Select a file:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(196, 19)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 58)
        Me.TextBox1.TabIndex = 77
        Me.TextBox1.Text = "Files must be stored in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " connections folder to appear " & _
            "in this list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FileBrowse
        '
        Me.FileBrowse.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.FileBrowse.Location = New System.Drawing.Point(196, 218)
        Me.FileBrowse.Name = "FileBrowse"
        Me.FileBrowse.Size = New System.Drawing.Size(150, 31)
        Me.FileBrowse.TabIndex = 79
        Me.FileBrowse.Text = "Use This File"
        Me.FileBrowse.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(196, 250)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 31)
        Me.Button1.TabIndex = 80
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ConnectionFileBrowse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(349, 285)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.FileBrowse)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.FileListLabel)
        Me.Controls.Add(Me.FileList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConnectionFileBrowse"
        Me.ShowInTaskbar = False
        Me.Text = "Please Choose a File"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileList As System.Windows.Forms.ListBox
    Friend WithEvents FileListLabel As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FileBrowse As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
