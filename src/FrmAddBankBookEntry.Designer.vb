<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddBankBookEntry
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
        Me.txtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtbankname = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtcat = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txttranfertype = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtbankrefno = New System.Windows.Forms.TextBox()
        Me.txtin = New System.Windows.Forms.RadioButton()
        Me.txtout = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtamount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtnote = New System.Windows.Forms.TextBox()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Date"
        '
        'txtdate
        '
        Me.txtdate.CustomFormat = "yyyy-MM-dd"
        Me.txtdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtdate.Location = New System.Drawing.Point(130, 17)
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New System.Drawing.Size(220, 20)
        Me.txtdate.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Account"
        '
        'txtbankname
        '
        Me.txtbankname.Location = New System.Drawing.Point(130, 47)
        Me.txtbankname.Name = "txtbankname"
        Me.txtbankname.Size = New System.Drawing.Size(220, 21)
        Me.txtbankname.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Category"
        '
        'txtcat
        '
        Me.txtcat.Location = New System.Drawing.Point(130, 77)
        Me.txtcat.Name = "txtcat"
        Me.txtcat.Size = New System.Drawing.Size(220, 21)
        Me.txtcat.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Transfer Type"
        '
        'txttranfertype
        '
        Me.txttranfertype.Location = New System.Drawing.Point(130, 107)
        Me.txttranfertype.Name = "txttranfertype"
        Me.txttranfertype.Size = New System.Drawing.Size(220, 21)
        Me.txttranfertype.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Bank Ref No"
        '
        'txtbankrefno
        '
        Me.txtbankrefno.Location = New System.Drawing.Point(130, 137)
        Me.txtbankrefno.Name = "txtbankrefno"
        Me.txtbankrefno.Size = New System.Drawing.Size(220, 20)
        Me.txtbankrefno.TabIndex = 4
        '
        'txtin
        '
        Me.txtin.AutoSize = True
        Me.txtin.Checked = True
        Me.txtin.Location = New System.Drawing.Point(130, 167)
        Me.txtin.Name = "txtin"
        Me.txtin.Size = New System.Drawing.Size(36, 17)
        Me.txtin.TabIndex = 5
        Me.txtin.TabStop = True
        Me.txtin.Text = "In"
        '
        'txtout
        '
        Me.txtout.AutoSize = True
        Me.txtout.Location = New System.Drawing.Point(200, 167)
        Me.txtout.Name = "txtout"
        Me.txtout.Size = New System.Drawing.Size(42, 17)
        Me.txtout.TabIndex = 6
        Me.txtout.Text = "Out"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Amount"
        '
        'txtamount
        '
        Me.txtamount.Location = New System.Drawing.Point(130, 197)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(220, 20)
        Me.txtamount.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Note"
        '
        'txtnote
        '
        Me.txtnote.Location = New System.Drawing.Point(130, 227)
        Me.txtnote.Multiline = True
        Me.txtnote.Name = "txtnote"
        Me.txtnote.Size = New System.Drawing.Size(220, 50)
        Me.txtnote.TabIndex = 8
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(246, 290)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(104, 27)
        Me.btnadd.TabIndex = 9
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'FrmAddBankBookEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 335)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtbankname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txttranfertype)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtbankrefno)
        Me.Controls.Add(Me.txtin)
        Me.Controls.Add(Me.txtout)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtamount)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtnote)
        Me.Controls.Add(Me.btnadd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmAddBankBookEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Book Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtbankname As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcat As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txttranfertype As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtbankrefno As System.Windows.Forms.TextBox
    Friend WithEvents txtin As System.Windows.Forms.RadioButton
    Friend WithEvents txtout As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtamount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtnote As System.Windows.Forms.TextBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
End Class
