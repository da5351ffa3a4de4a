<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCreateBooking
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtexcursion = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtpax = New System.Windows.Forms.TextBox()
        Me.btncreate = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Excursion"
        '
        'txtexcursion
        '
        Me.txtexcursion.Enabled = False
        Me.txtexcursion.FormattingEnabled = True
        Me.txtexcursion.Location = New System.Drawing.Point(102, 76)
        Me.txtexcursion.Name = "txtexcursion"
        Me.txtexcursion.Size = New System.Drawing.Size(195, 21)
        Me.txtexcursion.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Excursion Date"
        '
        'tdate
        '
        Me.tdate.Enabled = False
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdate.Location = New System.Drawing.Point(102, 42)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(134, 20)
        Me.tdate.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Total Pax"
        '
        'txtpax
        '
        Me.txtpax.Enabled = False
        Me.txtpax.Location = New System.Drawing.Point(102, 112)
        Me.txtpax.Name = "txtpax"
        Me.txtpax.Size = New System.Drawing.Size(65, 20)
        Me.txtpax.TabIndex = 34
        '
        'btncreate
        '
        Me.btncreate.Image = My.Resources.Resources.checkmark
        Me.btncreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreate.Location = New System.Drawing.Point(222, 149)
        Me.btncreate.Name = "btncreate"
        Me.btncreate.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btncreate.Size = New System.Drawing.Size(75, 33)
        Me.btncreate.TabIndex = 37
        Me.btncreate.Text = "Create"
        Me.btncreate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btncreate.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Image = My.Resources.Resources.close_16_16_
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(141, 149)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnclose.Size = New System.Drawing.Size(75, 33)
        Me.btnclose.TabIndex = 36
        Me.btnclose.Text = "Close"
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'FrmCreateBooking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 195)
        Me.Controls.Add(Me.btncreate)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtpax)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tdate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtexcursion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmCreateBooking"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create Booking"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As Label
    Friend WithEvents txtexcursion As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tdate As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtpax As TextBox
    Friend WithEvents btncreate As Button
    Friend WithEvents btnclose As Button
End Class
