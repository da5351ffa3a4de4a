<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdateStatus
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtaprovel = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "Status"
        '
        'txtaprovel
        '
        Me.txtaprovel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaprovel.FormattingEnabled = True
        Me.txtaprovel.Items.AddRange(New Object() {"Pending", "Done"})
        Me.txtaprovel.Location = New System.Drawing.Point(28, 35)
        Me.txtaprovel.Name = "txtaprovel"
        Me.txtaprovel.Size = New System.Drawing.Size(220, 21)
        Me.txtaprovel.TabIndex = 136
        Me.txtaprovel.Text = "Done"
        '
        'btnclose
        '
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(144, 93)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(104, 27)
        Me.btnclose.TabIndex = 135
        Me.btnclose.Text = "Colse"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnapply
        '
        Me.btnapply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnapply.Location = New System.Drawing.Point(28, 93)
        Me.btnapply.Name = "btnapply"
        Me.btnapply.Size = New System.Drawing.Size(104, 27)
        Me.btnapply.TabIndex = 134
        Me.btnapply.Text = "Update"
        Me.btnapply.UseVisualStyleBackColor = True
        '
        'FrmUpdateStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 149)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtaprovel)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnapply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmUpdateStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents txtaprovel As Windows.Forms.ComboBox
    Friend WithEvents btnclose As Windows.Forms.Button
    Friend WithEvents btnapply As Windows.Forms.Button
End Class
