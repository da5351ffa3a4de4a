<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBankBook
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtreq = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtcat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tdate1 = New System.Windows.Forms.DateTimePicker()
        Me.fdate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtstatus = New System.Windows.Forms.ComboBox()
        Me.txtcashmethord = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtbankname = New System.Windows.Forms.ComboBox()
        Me.Coachsdsd = New System.Windows.Forms.Label()
        Me.txttranfertype = New System.Windows.Forms.ComboBox()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.No = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.referenceno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cdate1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.category = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.bankname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.transfertype = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.bankrefno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cashin = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Cashout = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.balance = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.note = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Status = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.reconciliation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtrefno = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtbanrefno = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtnote = New System.Windows.Forms.TextBox()
        Me.btnexport = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btntransfer = New System.Windows.Forms.Button()
        Me.btnreq = New System.Windows.Forms.Button()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtreq)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtcat)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tdate1)
        Me.GroupBox3.Controls.Add(Me.fdate1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtstatus)
        Me.GroupBox3.Controls.Add(Me.txtcashmethord)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtbankname)
        Me.GroupBox3.Controls.Add(Me.Coachsdsd)
        Me.GroupBox3.Controls.Add(Me.txttranfertype)
        Me.GroupBox3.Location = New System.Drawing.Point(236, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(771, 98)
        Me.GroupBox3.TabIndex = 125
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seach"
        '
        'txtreq
        '
        Me.txtreq.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtreq.FormattingEnabled = True
        Me.txtreq.Items.AddRange(New Object() {"(All)", "Done", "Pending"})
        Me.txtreq.Location = New System.Drawing.Point(514, 32)
        Me.txtreq.Name = "txtreq"
        Me.txtreq.Size = New System.Drawing.Size(121, 21)
        Me.txtreq.TabIndex = 166
        Me.txtreq.Text = "(A11)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(514, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "Reconciliation Status"
        '
        'txtcat
        '
        Me.txtcat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcat.FormattingEnabled = True
        Me.txtcat.Items.AddRange(New Object() {"Active", "Cancel"})
        Me.txtcat.Location = New System.Drawing.Point(6, 71)
        Me.txtcat.Name = "txtcat"
        Me.txtcat.Size = New System.Drawing.Size(233, 21)
        Me.txtcat.TabIndex = 164
        Me.txtcat.Text = "(A11)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Category"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(127, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 139
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "From"
        '
        'tdate1
        '
        Me.tdate1.CustomFormat = "yyyy-MM-dd"
        Me.tdate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdate1.Location = New System.Drawing.Point(130, 30)
        Me.tdate1.Name = "tdate1"
        Me.tdate1.Size = New System.Drawing.Size(109, 20)
        Me.tdate1.TabIndex = 137
        '
        'fdate1
        '
        Me.fdate1.CustomFormat = "yyyy-MM-dd"
        Me.fdate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fdate1.Location = New System.Drawing.Point(6, 31)
        Me.fdate1.Name = "fdate1"
        Me.fdate1.Size = New System.Drawing.Size(109, 20)
        Me.fdate1.TabIndex = 136
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(638, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 135
        Me.Label4.Text = "Status"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(512, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "Cash Methord"
        '
        'txtstatus
        '
        Me.txtstatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstatus.FormattingEnabled = True
        Me.txtstatus.Items.AddRange(New Object() {"(All)", "Done", "Pending"})
        Me.txtstatus.Location = New System.Drawing.Point(641, 69)
        Me.txtstatus.Name = "txtstatus"
        Me.txtstatus.Size = New System.Drawing.Size(121, 21)
        Me.txtstatus.TabIndex = 134
        Me.txtstatus.Text = "(A11)"
        '
        'txtcashmethord
        '
        Me.txtcashmethord.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcashmethord.FormattingEnabled = True
        Me.txtcashmethord.Items.AddRange(New Object() {"Active", "Cancel"})
        Me.txtcashmethord.Location = New System.Drawing.Point(514, 70)
        Me.txtcashmethord.Name = "txtcashmethord"
        Me.txtcashmethord.Size = New System.Drawing.Size(121, 21)
        Me.txtcashmethord.TabIndex = 114
        Me.txtcashmethord.Text = "(A11)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(249, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Bank Account Name"
        '
        'txtbankname
        '
        Me.txtbankname.DropDownWidth = 330
        Me.txtbankname.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbankname.FormattingEnabled = True
        Me.txtbankname.Items.AddRange(New Object() {"Active", "Cancel"})
        Me.txtbankname.Location = New System.Drawing.Point(252, 29)
        Me.txtbankname.Name = "txtbankname"
        Me.txtbankname.Size = New System.Drawing.Size(250, 21)
        Me.txtbankname.TabIndex = 72
        Me.txtbankname.Text = "(A11)"
        '
        'Coachsdsd
        '
        Me.Coachsdsd.AutoSize = True
        Me.Coachsdsd.Location = New System.Drawing.Point(250, 54)
        Me.Coachsdsd.Name = "Coachsdsd"
        Me.Coachsdsd.Size = New System.Drawing.Size(73, 13)
        Me.Coachsdsd.TabIndex = 109
        Me.Coachsdsd.Text = "Transfer Type"
        '
        'txttranfertype
        '
        Me.txttranfertype.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttranfertype.FormattingEnabled = True
        Me.txttranfertype.Items.AddRange(New Object() {"Active", "Cancel"})
        Me.txttranfertype.Location = New System.Drawing.Point(252, 70)
        Me.txttranfertype.Name = "txttranfertype"
        Me.txttranfertype.Size = New System.Drawing.Size(250, 21)
        Me.txttranfertype.TabIndex = 72
        Me.txttranfertype.Text = "(A11)"
        '
        'btnclear
        '
        Me.btnclear.Location = New System.Drawing.Point(1224, 78)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(100, 26)
        Me.btnclear.TabIndex = 128
        Me.btnclear.Text = "Clear All"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(1224, 45)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(100, 26)
        Me.btnsearch.TabIndex = 127
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(1224, 12)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(100, 26)
        Me.btnclose.TabIndex = 126
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'lv1
        '
        Me.lv1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.No, Me.referenceno, Me.cdate1, Me.category, Me.bankname, Me.transfertype, Me.bankrefno, Me.cashin, Me.Cashout, Me.balance, Me.note, Me.Status, Me.reconciliation})
        Me.lv1.FullRowSelect = True
        Me.lv1.GridLines = True
        Me.lv1.Location = New System.Drawing.Point(23, 116)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(1301, 512)
        Me.lv1.TabIndex = 129
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'No
        '
        Me.No.Text = "No."
        Me.No.Width = 43
        '
        'referenceno
        '
        Me.referenceno.Text = "Reference No"
        Me.referenceno.Width = 80
        '
        'cdate1
        '
        Me.cdate1.Text = "Date"
        Me.cdate1.Width = 100
        '
        'category
        '
        Me.category.Text = "Category"
        Me.category.Width = 150
        '
        'bankname
        '
        Me.bankname.Text = "Bank Account Name"
        Me.bankname.Width = 143
        '
        'transfertype
        '
        Me.transfertype.Text = "Transfer Type"
        Me.transfertype.Width = 78
        '
        'bankrefno
        '
        Me.bankrefno.Text = "Bank Reference No"
        Me.bankrefno.Width = 108
        '
        'cashin
        '
        Me.cashin.Text = "Cash In"
        Me.cashin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cashin.Width = 150
        '
        'Cashout
        '
        Me.Cashout.Text = "Cash Out"
        Me.Cashout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cashout.Width = 150
        '
        'balance
        '
        Me.balance.Text = "Balance"
        Me.balance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.balance.Width = 150
        '
        'note
        '
        Me.note.Text = "Note"
        Me.note.Width = 600
        '
        'Status
        '
        Me.Status.Text = "Status"
        Me.Status.Width = 80
        '
        'reconciliation
        '
        Me.reconciliation.Text = "Reconciliation Status"
        Me.reconciliation.Width = 120
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Location = New System.Drawing.Point(23, 12)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(207, 69)
        Me.Tab1.TabIndex = 130
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtrefno)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(199, 43)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Reference No"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtrefno
        '
        Me.txtrefno.Location = New System.Drawing.Point(10, 12)
        Me.txtrefno.Name = "txtrefno"
        Me.txtrefno.Size = New System.Drawing.Size(179, 20)
        Me.txtrefno.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtbanrefno)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(199, 43)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Bank Reference No"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtbanrefno
        '
        Me.txtbanrefno.Location = New System.Drawing.Point(10, 12)
        Me.txtbanrefno.Name = "txtbanrefno"
        Me.txtbanrefno.Size = New System.Drawing.Size(179, 20)
        Me.txtbanrefno.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtnote)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(199, 43)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Note"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtnote
        '
        Me.txtnote.Location = New System.Drawing.Point(10, 11)
        Me.txtnote.Name = "txtnote"
        Me.txtnote.Size = New System.Drawing.Size(179, 20)
        Me.txtnote.TabIndex = 2
        '
        'btnexport
        '
        Me.btnexport.Location = New System.Drawing.Point(1013, 10)
        Me.btnexport.Name = "btnexport"
        Me.btnexport.Size = New System.Drawing.Size(100, 26)
        Me.btnexport.TabIndex = 131
        Me.btnexport.Text = "Export"
        Me.btnexport.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(23, 84)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(65, 25)
        Me.btnadd.TabIndex = 132
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(164, 83)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(65, 25)
        Me.btndelete.TabIndex = 134
        Me.btndelete.Text = "Cancel"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(1013, 79)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(100, 26)
        Me.btnprint.TabIndex = 135
        Me.btnprint.Text = "Print Cheque"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'btntransfer
        '
        Me.btntransfer.Location = New System.Drawing.Point(1013, 44)
        Me.btntransfer.Name = "btntransfer"
        Me.btntransfer.Size = New System.Drawing.Size(100, 26)
        Me.btntransfer.TabIndex = 146
        Me.btntransfer.Text = "Transfer"
        Me.btntransfer.UseVisualStyleBackColor = True
        '
        'btnreq
        '
        Me.btnreq.Location = New System.Drawing.Point(1118, 79)
        Me.btnreq.Name = "btnreq"
        Me.btnreq.Size = New System.Drawing.Size(100, 26)
        Me.btnreq.TabIndex = 147
        Me.btnreq.Text = "Reconciliation"
        Me.btnreq.UseVisualStyleBackColor = True
        '
        'btnedit
        '
        Me.btnedit.Location = New System.Drawing.Point(94, 84)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(65, 25)
        Me.btnedit.TabIndex = 148
        Me.btnedit.Text = "Edit"
        Me.btnedit.UseVisualStyleBackColor = True
        '
        'FrmBankBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1336, 640)
        Me.Controls.Add(Me.btnedit)
        Me.Controls.Add(Me.btnreq)
        Me.Controls.Add(Me.btntransfer)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnexport)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.btnclear)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "FrmBankBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Book"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtcashmethord As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbankname As System.Windows.Forms.ComboBox
    Friend WithEvents Coachsdsd As System.Windows.Forms.Label
    Friend WithEvents txttranfertype As System.Windows.Forms.ComboBox
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents No As System.Windows.Forms.ColumnHeader
    Friend WithEvents referenceno As System.Windows.Forms.ColumnHeader
    Friend WithEvents bankname As System.Windows.Forms.ColumnHeader
    Friend WithEvents cashin As System.Windows.Forms.ColumnHeader
    Friend WithEvents Cashout As System.Windows.Forms.ColumnHeader
    Friend WithEvents balance As System.Windows.Forms.ColumnHeader
    Friend WithEvents note As System.Windows.Forms.ColumnHeader
    Friend WithEvents transfertype As System.Windows.Forms.ColumnHeader
    Friend WithEvents bankrefno As System.Windows.Forms.ColumnHeader
    Friend WithEvents tdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents fdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.ColumnHeader
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtrefno As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtbanrefno As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cdate1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnexport As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtnote As System.Windows.Forms.TextBox
    Friend WithEvents category As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtcat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btntransfer As System.Windows.Forms.Button
    Friend WithEvents reconciliation As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnreq As System.Windows.Forms.Button
    Friend WithEvents txtreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnedit As System.Windows.Forms.Button
End Class
