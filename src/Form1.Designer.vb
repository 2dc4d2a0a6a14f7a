<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DiskPath = New System.Windows.Forms.TextBox()
        Me.FileTable = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Disk or disk image"
        '
        'DiskPath
        '
        Me.DiskPath.Location = New System.Drawing.Point(117, 12)
        Me.DiskPath.Name = "DiskPath"
        Me.DiskPath.Size = New System.Drawing.Size(250, 20)
        Me.DiskPath.TabIndex = 1
        '
        'FileTable
        '
        Me.FileTable.Location = New System.Drawing.Point(373, 10)
        Me.FileTable.Name = "FileTable"
        Me.FileTable.Size = New System.Drawing.Size(75, 23)
        Me.FileTable.TabIndex = 2
        Me.FileTable.Text = "File Table"
        Me.FileTable.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 45)
        Me.Controls.Add(Me.FileTable)
        Me.Controls.Add(Me.DiskPath)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DiskPath As System.Windows.Forms.TextBox
    Friend WithEvents FileTable As System.Windows.Forms.Button
End Class
