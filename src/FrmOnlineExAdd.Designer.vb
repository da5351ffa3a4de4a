<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOnlineExAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOnlineExAdd))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtinfent = New System.Windows.Forms.ComboBox()
        Me.txtchild = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtadult = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtstatus = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcliantref = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtlocalref = New System.Windows.Forms.TextBox()
        Me.txtticket = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcliantname = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtagent = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtwhatsapp = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txthotel = New System.Windows.Forms.ComboBox()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.put = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txttotaldiscount = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtsellingprice = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtdiscountv = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtdiscountp = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtdiscountperson = New System.Windows.Forms.ComboBox()
        Me.ptnclear = New System.Windows.Forms.Button()
        Me.btngetprice = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtprice = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtcurrency = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtexcursion = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txttranfertype = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtnote = New System.Windows.Forms.TextBox()
        Me.btncreate = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtroomno = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtcashcollected = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtpromoteby = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtinfent)
        Me.GroupBox1.Controls.Add(Me.txtchild)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtadult)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(261, 55)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pax"
        '
        'txtinfent
        '
        Me.txtinfent.FormattingEnabled = True
        Me.txtinfent.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.txtinfent.Location = New System.Drawing.Point(208, 19)
        Me.txtinfent.Name = "txtinfent"
        Me.txtinfent.Size = New System.Drawing.Size(37, 21)
        Me.txtinfent.TabIndex = 27
        Me.txtinfent.Text = "0"
        '
        'txtchild
        '
        Me.txtchild.FormattingEnabled = True
        Me.txtchild.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.txtchild.Location = New System.Drawing.Point(122, 17)
        Me.txtchild.Name = "txtchild"
        Me.txtchild.Size = New System.Drawing.Size(37, 21)
        Me.txtchild.TabIndex = 26
        Me.txtchild.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(168, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Infent"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(89, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Child"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Adult"
        '
        'txtadult
        '
        Me.txtadult.FormattingEnabled = True
        Me.txtadult.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.txtadult.Location = New System.Drawing.Point(39, 17)
        Me.txtadult.Name = "txtadult"
        Me.txtadult.Size = New System.Drawing.Size(37, 21)
        Me.txtadult.TabIndex = 20
        Me.txtadult.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(674, 271)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Status"
        '
        'txtstatus
        '
        Me.txtstatus.FormattingEnabled = True
        Me.txtstatus.Location = New System.Drawing.Point(717, 268)
        Me.txtstatus.Name = "txtstatus"
        Me.txtstatus.Size = New System.Drawing.Size(134, 21)
        Me.txtstatus.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Cliant Ref No"
        '
        'txtcliantref
        '
        Me.txtcliantref.Location = New System.Drawing.Point(98, 22)
        Me.txtcliantref.Name = "txtcliantref"
        Me.txtcliantref.Size = New System.Drawing.Size(82, 20)
        Me.txtcliantref.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Local Ref No"
        '
        'txtlocalref
        '
        Me.txtlocalref.Location = New System.Drawing.Point(98, 55)
        Me.txtlocalref.Name = "txtlocalref"
        Me.txtlocalref.Size = New System.Drawing.Size(82, 20)
        Me.txtlocalref.TabIndex = 13
        '
        'txtticket
        '
        Me.txtticket.Location = New System.Drawing.Point(717, 57)
        Me.txtticket.Name = "txtticket"
        Me.txtticket.Size = New System.Drawing.Size(134, 20)
        Me.txtticket.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(657, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Ticket No"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Cliant Name"
        '
        'txtcliantname
        '
        Me.txtcliantname.Location = New System.Drawing.Point(98, 89)
        Me.txtcliantname.Name = "txtcliantname"
        Me.txtcliantname.Size = New System.Drawing.Size(188, 20)
        Me.txtcliantname.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(57, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Agent"
        '
        'txtagent
        '
        Me.txtagent.FormattingEnabled = True
        Me.txtagent.Location = New System.Drawing.Point(98, 122)
        Me.txtagent.Name = "txtagent"
        Me.txtagent.Size = New System.Drawing.Size(188, 21)
        Me.txtagent.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(638, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Whatsapp No"
        '
        'txtwhatsapp
        '
        Me.txtwhatsapp.Location = New System.Drawing.Point(717, 22)
        Me.txtwhatsapp.Name = "txtwhatsapp"
        Me.txtwhatsapp.Size = New System.Drawing.Size(134, 20)
        Me.txtwhatsapp.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(60, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Hotel"
        '
        'txthotel
        '
        Me.txthotel.FormattingEnabled = True
        Me.txthotel.Location = New System.Drawing.Point(98, 158)
        Me.txthotel.Name = "txthotel"
        Me.txthotel.Size = New System.Drawing.Size(188, 21)
        Me.txthotel.TabIndex = 26
        '
        'tdate
        '
        Me.tdate.CustomFormat = "yyyy-MM-dd"
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdate.Location = New System.Drawing.Point(717, 92)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(134, 20)
        Me.tdate.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(632, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Excursion Date"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(640, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Pick Up Time"
        '
        'put
        '
        Me.put.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.put.Location = New System.Drawing.Point(717, 129)
        Me.put.Name = "put"
        Me.put.Size = New System.Drawing.Size(134, 20)
        Me.put.TabIndex = 32
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txttotaldiscount)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtsellingprice)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtdiscountv)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtdiscountp)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtdiscountperson)
        Me.GroupBox2.Controls.Add(Me.ptnclear)
        Me.GroupBox2.Controls.Add(Me.btngetprice)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtprice)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtcurrency)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtexcursion)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txttranfertype)
        Me.GroupBox2.Location = New System.Drawing.Point(304, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 318)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(25, 252)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(112, 13)
        Me.Label25.TabIndex = 53
        Me.Label25.Text = "Total DiscountAmount"
        '
        'txttotaldiscount
        '
        Me.txttotaldiscount.Enabled = False
        Me.txttotaldiscount.Location = New System.Drawing.Point(148, 245)
        Me.txttotaldiscount.Name = "txttotaldiscount"
        Me.txttotaldiscount.Size = New System.Drawing.Size(66, 20)
        Me.txttotaldiscount.TabIndex = 52
        Me.txttotaldiscount.Text = "0.00"
        Me.txttotaldiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(122, 283)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Selling Price"
        '
        'txtsellingprice
        '
        Me.txtsellingprice.Enabled = False
        Me.txtsellingprice.Location = New System.Drawing.Point(188, 285)
        Me.txtsellingprice.Name = "txtsellingprice"
        Me.txtsellingprice.Size = New System.Drawing.Size(98, 20)
        Me.txtsellingprice.TabIndex = 50
        Me.txtsellingprice.Text = "0.00"
        Me.txtsellingprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(53, 226)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Discount Amount"
        '
        'txtdiscountv
        '
        Me.txtdiscountv.Enabled = False
        Me.txtdiscountv.Location = New System.Drawing.Point(148, 219)
        Me.txtdiscountv.Name = "txtdiscountv"
        Me.txtdiscountv.Size = New System.Drawing.Size(66, 20)
        Me.txtdiscountv.TabIndex = 48
        Me.txtdiscountv.Text = "0.00"
        Me.txtdiscountv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(35, 196)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 13)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Discount percentage"
        '
        'txtdiscountp
        '
        Me.txtdiscountp.Enabled = False
        Me.txtdiscountp.Location = New System.Drawing.Point(148, 193)
        Me.txtdiscountp.Name = "txtdiscountp"
        Me.txtdiscountp.Size = New System.Drawing.Size(66, 20)
        Me.txtdiscountp.TabIndex = 46
        Me.txtdiscountp.Text = "0"
        Me.txtdiscountp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 13)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Discount Given Person"
        '
        'txtdiscountperson
        '
        Me.txtdiscountperson.FormattingEnabled = True
        Me.txtdiscountperson.Location = New System.Drawing.Point(147, 166)
        Me.txtdiscountperson.Name = "txtdiscountperson"
        Me.txtdiscountperson.Size = New System.Drawing.Size(139, 21)
        Me.txtdiscountperson.TabIndex = 44
        '
        'ptnclear
        '
        Me.ptnclear.Image = My.Resources.Resources.delete2
        Me.ptnclear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ptnclear.Location = New System.Drawing.Point(193, 121)
        Me.ptnclear.Name = "ptnclear"
        Me.ptnclear.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ptnclear.Size = New System.Drawing.Size(93, 26)
        Me.ptnclear.TabIndex = 41
        Me.ptnclear.Text = "Clear Price"
        Me.ptnclear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ptnclear.UseVisualStyleBackColor = True
        '
        'btngetprice
        '
        Me.btngetprice.Image = My.Resources.Resources.rate
        Me.btngetprice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngetprice.Location = New System.Drawing.Point(193, 91)
        Me.btngetprice.Name = "btngetprice"
        Me.btngetprice.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btngetprice.Size = New System.Drawing.Size(93, 26)
        Me.btngetprice.TabIndex = 40
        Me.btngetprice.Text = "Get Price"
        Me.btngetprice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btngetprice.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(62, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Price"
        '
        'txtprice
        '
        Me.txtprice.Enabled = False
        Me.txtprice.Location = New System.Drawing.Point(94, 127)
        Me.txtprice.Name = "txtprice"
        Me.txtprice.Size = New System.Drawing.Size(93, 20)
        Me.txtprice.TabIndex = 38
        Me.txtprice.Text = "0.00"
        Me.txtprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Cureency"
        '
        'txtcurrency
        '
        Me.txtcurrency.FormattingEnabled = True
        Me.txtcurrency.Location = New System.Drawing.Point(99, 91)
        Me.txtcurrency.Name = "txtcurrency"
        Me.txtcurrency.Size = New System.Drawing.Size(88, 21)
        Me.txtcurrency.TabIndex = 36
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Excursion Name"
        '
        'txtexcursion
        '
        Me.txtexcursion.FormattingEnabled = True
        Me.txtexcursion.Location = New System.Drawing.Point(99, 19)
        Me.txtexcursion.Name = "txtexcursion"
        Me.txtexcursion.Size = New System.Drawing.Size(187, 21)
        Me.txtexcursion.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Tranfer Type"
        '
        'txttranfertype
        '
        Me.txttranfertype.FormattingEnabled = True
        Me.txttranfertype.Location = New System.Drawing.Point(99, 55)
        Me.txttranfertype.Name = "txttranfertype"
        Me.txttranfertype.Size = New System.Drawing.Size(187, 21)
        Me.txttranfertype.TabIndex = 30
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(22, 244)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 13)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Note"
        '
        'txtnote
        '
        Me.txtnote.Location = New System.Drawing.Point(25, 259)
        Me.txtnote.Multiline = True
        Me.txtnote.Name = "txtnote"
        Me.txtnote.Size = New System.Drawing.Size(261, 74)
        Me.txtnote.TabIndex = 46
        '
        'btncreate
        '
        Me.btncreate.Image = My.Resources.Resources.checkmark
        Me.btncreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreate.Location = New System.Drawing.Point(677, 301)
        Me.btncreate.Name = "btncreate"
        Me.btncreate.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btncreate.Size = New System.Drawing.Size(82, 33)
        Me.btncreate.TabIndex = 11
        Me.btncreate.Text = "Create"
        Me.btncreate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btncreate.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(521, 229)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(15, 13)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(657, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 13)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "Room No"
        '
        'txtroomno
        '
        Me.txtroomno.Location = New System.Drawing.Point(717, 165)
        Me.txtroomno.Name = "txtroomno"
        Me.txtroomno.Size = New System.Drawing.Size(134, 20)
        Me.txtroomno.TabIndex = 53
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(631, 205)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "Cash Collected"
        '
        'txtcashcollected
        '
        Me.txtcashcollected.FormattingEnabled = True
        Me.txtcashcollected.Location = New System.Drawing.Point(717, 198)
        Me.txtcashcollected.Name = "txtcashcollected"
        Me.txtcashcollected.Size = New System.Drawing.Size(134, 21)
        Me.txtcashcollected.TabIndex = 55
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(648, 235)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 13)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Promote By"
        '
        'txtpromoteby
        '
        Me.txtpromoteby.FormattingEnabled = True
        Me.txtpromoteby.Location = New System.Drawing.Point(717, 231)
        Me.txtpromoteby.Name = "txtpromoteby"
        Me.txtpromoteby.Size = New System.Drawing.Size(134, 21)
        Me.txtpromoteby.TabIndex = 57
        '
        'btnclose
        '
        Me.btnclose.Image = My.Resources.Resources.close_16_16_
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(776, 301)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnclose.Size = New System.Drawing.Size(75, 33)
        Me.btnclose.TabIndex = 59
        Me.btnclose.Text = "Close"
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'FrmOnlineExAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 353)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtpromoteby)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtcashcollected)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtroomno)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtnote)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.put)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tdate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txthotel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtwhatsapp)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtagent)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtcliantname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtticket)
        Me.Controls.Add(Me.txtlocalref)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btncreate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtstatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtcliantref)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmOnlineExAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Online Excurtion"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtadult As ComboBox
    Friend WithEvents btncreate As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtstatus As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtcliantref As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtlocalref As TextBox
    Friend WithEvents txtticket As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtcliantname As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtagent As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtwhatsapp As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txthotel As ComboBox
    Friend WithEvents tdate As DateTimePicker
    Friend WithEvents txtinfent As ComboBox
    Friend WithEvents txtchild As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents put As DateTimePicker
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txtsellingprice As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtdiscountv As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtdiscountp As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtdiscountperson As ComboBox
    Friend WithEvents ptnclear As Button
    Friend WithEvents btngetprice As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents txtprice As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtcurrency As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtexcursion As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txttranfertype As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtnote As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtroomno As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txttotaldiscount As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtcashcollected As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtpromoteby As ComboBox
    Friend WithEvents btnclose As Button
End Class
