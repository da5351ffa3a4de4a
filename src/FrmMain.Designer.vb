<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.btnbankbook = New System.Windows.Forms.Button()
        Me.btnonline = New System.Windows.Forms.Button()
        Me.btntr = New System.Windows.Forms.Button()
        Me.btnexpences = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnbankbook
        '
        Me.btnbankbook.Location = New System.Drawing.Point(20, 20)
        Me.btnbankbook.Name = "btnbankbook"
        Me.btnbankbook.Size = New System.Drawing.Size(160, 40)
        Me.btnbankbook.TabIndex = 0
        Me.btnbankbook.Text = "Bank Book"
        Me.btnbankbook.UseVisualStyleBackColor = True
        '
        'btnonline
        '
        Me.btnonline.Location = New System.Drawing.Point(200, 20)
        Me.btnonline.Name = "btnonline"
        Me.btnonline.Size = New System.Drawing.Size(160, 40)
        Me.btnonline.TabIndex = 1
        Me.btnonline.Text = "Online Excursions"
        Me.btnonline.UseVisualStyleBackColor = True
        '
        'btntr
        '
        Me.btntr.Location = New System.Drawing.Point(20, 80)
        Me.btntr.Name = "btntr"
        Me.btntr.Size = New System.Drawing.Size(160, 40)
        Me.btntr.TabIndex = 2
        Me.btntr.Text = "TR"
        Me.btntr.UseVisualStyleBackColor = True
        '
        'btnexpences
        '
        Me.btnexpences.Location = New System.Drawing.Point(200, 80)
        Me.btnexpences.Name = "btnexpences"
        Me.btnexpences.Size = New System.Drawing.Size(160, 40)
        Me.btnexpences.TabIndex = 3
        Me.btnexpences.Text = "Expenses"
        Me.btnexpences.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 140)
        Me.Controls.Add(Me.btnbankbook)
        Me.Controls.Add(Me.btnonline)
        Me.Controls.Add(Me.btntr)
        Me.Controls.Add(Me.btnexpences)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Taltalia"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnbankbook As System.Windows.Forms.Button
    Friend WithEvents btnonline As System.Windows.Forms.Button
    Friend WithEvents btntr As System.Windows.Forms.Button
    Friend WithEvents btnexpences As System.Windows.Forms.Button
End Class
