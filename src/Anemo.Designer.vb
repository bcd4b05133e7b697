<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Anemo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.OK = New System.Windows.Forms.Button()
        Me.annule = New System.Windows.Forms.Button()
        Me.Coeff_anemo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(26, 52)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 0
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'annule
        '
        Me.annule.Location = New System.Drawing.Point(184, 52)
        Me.annule.Name = "annule"
        Me.annule.Size = New System.Drawing.Size(75, 23)
        Me.annule.TabIndex = 1
        Me.annule.Text = "Annule"
        Me.annule.UseVisualStyleBackColor = True
        '
        'Coeff_anemo
        '
        Me.Coeff_anemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Coeff_anemo.Location = New System.Drawing.Point(170, 12)
        Me.Coeff_anemo.Name = "Coeff_anemo"
        Me.Coeff_anemo.Size = New System.Drawing.Size(89, 21)
        Me.Coeff_anemo.TabIndex = 2
        Me.Coeff_anemo.Text = "1"
        Me.Coeff_anemo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Coefficient à appliquer"
        '
        'Anemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 87)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Coeff_anemo)
        Me.Controls.Add(Me.annule)
        Me.Controls.Add(Me.OK)
        Me.Name = "Anemo"
        Me.Text = "Coefficient anémo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK As Button
    Friend WithEvents annule As Button
    Friend WithEvents Coeff_anemo As TextBox
    Friend WithEvents Label1 As Label
End Class
