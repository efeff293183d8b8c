<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lLicenseType As System.Windows.Forms.Label
    Friend WithEvents bOK As System.Windows.Forms.Button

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lLicenseType = New System.Windows.Forms.Label()
        Me.bOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lLicenseType
        '
        Me.lLicenseType.AutoSize = True
        Me.lLicenseType.Location = New System.Drawing.Point(12, 20)
        Me.lLicenseType.Name = "lLicenseType"
        Me.lLicenseType.Size = New System.Drawing.Size(0, 16)
        Me.lLicenseType.TabIndex = 0
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(207, 60)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 27)
        Me.bOK.TabIndex = 1
        Me.bOK.Text = "OK"
        '
        'About
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bOK
        Me.ClientSize = New System.Drawing.Size(294, 99)
        Me.Controls.Add(Me.lLicenseType)
        Me.Controls.Add(Me.bOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
