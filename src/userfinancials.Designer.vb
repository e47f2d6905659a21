<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userfinancials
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
        Me.MaintenanceLabel = New System.Windows.Forms.Label()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.ElectricityLabel = New System.Windows.Forms.Label()
        Me.PayButton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(299, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "MY FINANCIALS"
        '
        'MaintenanceLabel
        '
        Me.MaintenanceLabel.AutoSize = True
        Me.MaintenanceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaintenanceLabel.Location = New System.Drawing.Point(421, 128)
        Me.MaintenanceLabel.Name = "MaintenanceLabel"
        Me.MaintenanceLabel.Size = New System.Drawing.Size(119, 24)
        Me.MaintenanceLabel.TabIndex = 1
        Me.MaintenanceLabel.Text = "Maintenance"
        '
        'BackButton
        '
        Me.BackButton.Location = New System.Drawing.Point(374, 285)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(75, 23)
        Me.BackButton.TabIndex = 2
        Me.BackButton.Text = "Back"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'ElectricityLabel
        '
        Me.ElectricityLabel.AutoSize = True
        Me.ElectricityLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricityLabel.Location = New System.Drawing.Point(421, 176)
        Me.ElectricityLabel.Name = "ElectricityLabel"
        Me.ElectricityLabel.Size = New System.Drawing.Size(89, 24)
        Me.ElectricityLabel.TabIndex = 3
        Me.ElectricityLabel.Text = "Electricity"
        '
        'PayButton
        '
        Me.PayButton.Location = New System.Drawing.Point(279, 285)
        Me.PayButton.Name = "PayButton"
        Me.PayButton.Size = New System.Drawing.Size(75, 23)
        Me.PayButton.TabIndex = 4
        Me.PayButton.Text = "Pay"
        Me.PayButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(173, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Maintenance charges"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(195, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Electricity Charges"
        '
        'userfinancials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PayButton)
        Me.Controls.Add(Me.ElectricityLabel)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.MaintenanceLabel)
        Me.Controls.Add(Me.Label1)
        Me.Name = "userfinancials"
        Me.Text = "Form4"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents MaintenanceLabel As Label
    Friend WithEvents BackButton As Button
    Friend WithEvents ElectricityLabel As Label
    Friend WithEvents PayButton As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
