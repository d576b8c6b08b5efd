Namespace WinSoftApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateManager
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
        Me.Static_Status_Label = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.Label()
        Me.UpdateCheck_progressbar = New System.Windows.Forms.ProgressBar()
        Me.Start_UpdateCheck = New System.Windows.Forms.Button()
        Me.Download_Update = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Static_Status_Label
        '
        Me.Static_Status_Label.AutoSize = True
        Me.Static_Status_Label.Location = New System.Drawing.Point(21, 24)
        Me.Static_Status_Label.Name = "Static_Status_Label"
        Me.Static_Status_Label.Size = New System.Drawing.Size(40, 13)
        Me.Static_Status_Label.TabIndex = 0
        Me.Static_Status_Label.Text = "Status:"
        '
        'Status
        '
        Me.Status.AutoSize = True
        Me.Status.Location = New System.Drawing.Point(58, 24)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(161, 13)
        Me.Status.TabIndex = 1
        Me.Status.Text = "Click ""Check Updates"" to begin."
        '
        'UpdateCheck_progressbar
        '
        Me.UpdateCheck_progressbar.Location = New System.Drawing.Point(21, 49)
        Me.UpdateCheck_progressbar.Name = "UpdateCheck_progressbar"
        Me.UpdateCheck_progressbar.Size = New System.Drawing.Size(585, 20)
        Me.UpdateCheck_progressbar.TabIndex = 2
        '
        'Start_UpdateCheck
        '
        Me.Start_UpdateCheck.Location = New System.Drawing.Point(256, 94)
        Me.Start_UpdateCheck.Name = "Start_UpdateCheck"
        Me.Start_UpdateCheck.Size = New System.Drawing.Size(114, 23)
        Me.Start_UpdateCheck.TabIndex = 3
        Me.Start_UpdateCheck.Text = "Check For Updates!"
        Me.Start_UpdateCheck.UseVisualStyleBackColor = True
        '
        'Download_Update
        '
        Me.Download_Update.Location = New System.Drawing.Point(249, 92)
        Me.Download_Update.Name = "Download_Update"
        Me.Download_Update.Size = New System.Drawing.Size(121, 25)
        Me.Download_Update.TabIndex = 4
        Me.Download_Update.Text = "Download Now!"
        Me.Download_Update.UseVisualStyleBackColor = True
        Me.Download_Update.Visible = False
        '
        'UpdateManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 129)
        Me.Controls.Add(Me.Download_Update)
        Me.Controls.Add(Me.Start_UpdateCheck)
        Me.Controls.Add(Me.UpdateCheck_progressbar)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Static_Status_Label)
        Me.Name = "UpdateManager"
        Me.Text = "Update Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Static_Status_Label As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents UpdateCheck_progressbar As System.Windows.Forms.ProgressBar
    Friend WithEvents Start_UpdateCheck As System.Windows.Forms.Button
    Friend WithEvents Download_Update As System.Windows.Forms.Button
End Class
End Namespace
