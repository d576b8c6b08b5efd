Namespace WinSoftApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoUpdate_Download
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
        Me.textlabel = New System.Windows.Forms.Label()
        Me.CloseForm = New System.Windows.Forms.Button()
        Me.Download = New System.Windows.Forms.Button()
        Me.Updates_enable_checkbox = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'textlabel
        '
        Me.textlabel.AutoSize = True
        Me.textlabel.Location = New System.Drawing.Point(31, 23)
        Me.textlabel.Name = "textlabel"
        Me.textlabel.Size = New System.Drawing.Size(70, 13)
        Me.textlabel.TabIndex = 0
        Me.textlabel.Text = "(new version)"
        '
        'CloseForm
        '
        Me.CloseForm.Location = New System.Drawing.Point(279, 56)
        Me.CloseForm.Name = "CloseForm"
        Me.CloseForm.Size = New System.Drawing.Size(148, 23)
        Me.CloseForm.TabIndex = 1
        Me.CloseForm.Text = "Not Now"
        Me.CloseForm.UseVisualStyleBackColor = True
        '
        'Download
        '
        Me.Download.Location = New System.Drawing.Point(85, 56)
        Me.Download.Name = "Download"
        Me.Download.Size = New System.Drawing.Size(148, 23)
        Me.Download.TabIndex = 2
        Me.Download.Text = "Download"
        Me.Download.UseVisualStyleBackColor = True
        '
        'Updates_enable_checkbox
        '
        Me.Updates_enable_checkbox.AutoSize = True
        Me.Updates_enable_checkbox.Checked = True
        Me.Updates_enable_checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Updates_enable_checkbox.Location = New System.Drawing.Point(12, 96)
        Me.Updates_enable_checkbox.Name = "Updates_enable_checkbox"
        Me.Updates_enable_checkbox.Size = New System.Drawing.Size(494, 17)
        Me.Updates_enable_checkbox.TabIndex = 3
        Me.Updates_enable_checkbox.Text = "Click here to disable this notification. You can re-enable Auto Update later in t" & _
    "he Preferences menu."
        Me.Updates_enable_checkbox.UseVisualStyleBackColor = True
        '
        'AutoUpdate_Download
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 125)
        Me.ControlBox = False
        Me.Controls.Add(Me.Updates_enable_checkbox)
        Me.Controls.Add(Me.Download)
        Me.Controls.Add(Me.CloseForm)
        Me.Controls.Add(Me.textlabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoUpdate_Download"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Auto Update - Updates Available!"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents textlabel As System.Windows.Forms.Label
    Friend WithEvents CloseForm As System.Windows.Forms.Button
    Friend WithEvents Download As System.Windows.Forms.Button
    Friend WithEvents Updates_enable_checkbox As System.Windows.Forms.CheckBox
End Class
End Namespace
