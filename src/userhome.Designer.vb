<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userhome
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComplaintsButton = New System.Windows.Forms.Button()
        Me.FinancialsButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComplaintsButton
        '
        Me.ComplaintsButton.Location = New System.Drawing.Point(50, 40)
        Me.ComplaintsButton.Name = "ComplaintsButton"
        Me.ComplaintsButton.Size = New System.Drawing.Size(200, 30)
        Me.ComplaintsButton.TabIndex = 0
        Me.ComplaintsButton.Text = "Complaints"
        Me.ComplaintsButton.UseVisualStyleBackColor = True
        '
        'FinancialsButton
        '
        Me.FinancialsButton.Location = New System.Drawing.Point(50, 90)
        Me.FinancialsButton.Name = "FinancialsButton"
        Me.FinancialsButton.Size = New System.Drawing.Size(200, 30)
        Me.FinancialsButton.TabIndex = 1
        Me.FinancialsButton.Text = "My Financials"
        Me.FinancialsButton.UseVisualStyleBackColor = True
        '
        'userhome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 170)
        Me.Controls.Add(Me.FinancialsButton)
        Me.Controls.Add(Me.ComplaintsButton)
        Me.Name = "userhome"
        Me.Text = "Home"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComplaintsButton As Button
    Friend WithEvents FinancialsButton As Button
End Class
