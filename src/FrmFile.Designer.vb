Partial Class FrmFile
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tdate = New System.Windows.Forms.DateTimePicker()
        Me.txtexcursion = New System.Windows.Forms.ComboBox()
        Me.txtstatus = New System.Windows.Forms.ComboBox()
        Me.txtrefno = New System.Windows.Forms.TextBox()
        Me.txttotal = New System.Windows.Forms.TextBox()
        Me.txtpax = New System.Windows.Forms.TextBox()
        Me.btnupdate = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.btndeletec = New System.Windows.Forms.Button()
        Me.btnexport = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.no = New System.Windows.Forms.ColumnHeader()
        Me.id = New System.Windows.Forms.ColumnHeader()
        Me.exdate = New System.Windows.Forms.ColumnHeader()
        Me.guide = New System.Windows.Forms.ColumnHeader()
        Me.cliantrefno = New System.Windows.Forms.ColumnHeader()
        Me.ourefno = New System.Windows.Forms.ColumnHeader()
        Me.ticketno = New System.Windows.Forms.ColumnHeader()
        Me.agent = New System.Windows.Forms.ColumnHeader()
        Me.name1 = New System.Windows.Forms.ColumnHeader()
        Me.adult = New System.Windows.Forms.ColumnHeader()
        Me.child = New System.Windows.Forms.ColumnHeader()
        Me.infent = New System.Windows.Forms.ColumnHeader()
        Me.Excursion = New System.Windows.Forms.ColumnHeader()
        Me.Hotel = New System.Windows.Forms.ColumnHeader()
        Me.RoomNo = New System.Windows.Forms.ColumnHeader()
        Me.TransferType = New System.Windows.Forms.ColumnHeader()
        Me.WhatappNo = New System.Windows.Forms.ColumnHeader()
        Me.PUT = New System.Windows.Forms.ColumnHeader()
        Me.Currrency = New System.Windows.Forms.ColumnHeader()
        Me.Price = New System.Windows.Forms.ColumnHeader()
        Me.DiscountGivenPerson = New System.Windows.Forms.ColumnHeader()
        Me.Discountpercentage = New System.Windows.Forms.ColumnHeader()
        Me.discountvalue = New System.Windows.Forms.ColumnHeader()
        Me.diacountamount = New System.Windows.Forms.ColumnHeader()
        Me.sellingamount = New System.Windows.Forms.ColumnHeader()
        Me.cashcollected = New System.Windows.Forms.ColumnHeader()
        Me.Remarks = New System.Windows.Forms.ColumnHeader()
        Me.Status = New System.Windows.Forms.ColumnHeader()
        Me.refno = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Date"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(200, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Excursion"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(440, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Status"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Ref No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 512)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Total"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 512)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Pax"
        '
        'tdate
        '
        Me.tdate.CustomFormat = "yyyy-MM-dd"
        Me.tdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdate.Location = New System.Drawing.Point(60, 15)
        Me.tdate.Name = "tdate"
        Me.tdate.Size = New System.Drawing.Size(120, 20)
        Me.tdate.TabIndex = 0
        '
        'txtexcursion
        '
        Me.txtexcursion.Location = New System.Drawing.Point(260, 15)
        Me.txtexcursion.Name = "txtexcursion"
        Me.txtexcursion.Size = New System.Drawing.Size(160, 20)
        Me.txtexcursion.TabIndex = 1
        '
        'txtstatus
        '
        Me.txtstatus.Location = New System.Drawing.Point(485, 15)
        Me.txtstatus.Name = "txtstatus"
        Me.txtstatus.Size = New System.Drawing.Size(130, 20)
        Me.txtstatus.TabIndex = 2
        '
        'txtrefno
        '
        Me.txtrefno.Location = New System.Drawing.Point(60, 47)
        Me.txtrefno.Name = "txtrefno"
        Me.txtrefno.Size = New System.Drawing.Size(120, 20)
        Me.txtrefno.TabIndex = 3
        '
        'txttotal
        '
        Me.txttotal.ReadOnly = True
        Me.txttotal.Location = New System.Drawing.Point(60, 509)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.Size = New System.Drawing.Size(120, 20)
        Me.txttotal.TabIndex = 4
        '
        'txtpax
        '
        Me.txtpax.ReadOnly = True
        Me.txtpax.Location = New System.Drawing.Point(260, 509)
        Me.txtpax.Name = "txtpax"
        Me.txtpax.Size = New System.Drawing.Size(80, 20)
        Me.txtpax.TabIndex = 5
        '
        'btnupdate
        '
        Me.btnupdate.Location = New System.Drawing.Point(640, 12)
        Me.btnupdate.Name = "btnupdate"
        Me.btnupdate.Size = New System.Drawing.Size(104, 27)
        Me.btnupdate.TabIndex = 6
        Me.btnupdate.Text = "Update"
        Me.btnupdate.UseVisualStyleBackColor = True
        '
        'btnnew
        '
        Me.btnnew.Location = New System.Drawing.Point(12, 80)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(104, 27)
        Me.btnnew.TabIndex = 7
        Me.btnnew.Text = "New"
        Me.btnnew.UseVisualStyleBackColor = True
        '
        'btnedit
        '
        Me.btnedit.Location = New System.Drawing.Point(122, 80)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(104, 27)
        Me.btnedit.TabIndex = 8
        Me.btnedit.Text = "Edit"
        Me.btnedit.UseVisualStyleBackColor = True
        '
        'btndeletec
        '
        Me.btndeletec.Location = New System.Drawing.Point(232, 80)
        Me.btndeletec.Name = "btndeletec"
        Me.btndeletec.Size = New System.Drawing.Size(104, 27)
        Me.btndeletec.TabIndex = 9
        Me.btndeletec.Text = "Cancel"
        Me.btndeletec.UseVisualStyleBackColor = True
        '
        'btnexport
        '
        Me.btnexport.Location = New System.Drawing.Point(342, 80)
        Me.btnexport.Name = "btnexport"
        Me.btnexport.Size = New System.Drawing.Size(104, 27)
        Me.btnexport.TabIndex = 10
        Me.btnexport.Text = "Export"
        Me.btnexport.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(452, 80)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(104, 27)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Close"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'lv1
        '
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.no, Me.id, Me.exdate, Me.guide, Me.cliantrefno, Me.ourefno, Me.ticketno, Me.agent, Me.name1, Me.adult, Me.child, Me.infent, Me.Excursion, Me.Hotel, Me.RoomNo, Me.TransferType, Me.WhatappNo, Me.PUT, Me.Currrency, Me.Price, Me.DiscountGivenPerson, Me.Discountpercentage, Me.discountvalue, Me.diacountamount, Me.sellingamount, Me.cashcollected, Me.Remarks, Me.Status, Me.refno})
        Me.lv1.FullRowSelect = True
        Me.lv1.GridLines = True
        Me.lv1.Location = New System.Drawing.Point(12, 115)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(960, 385)
        Me.lv1.TabIndex = 12
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'no
        '
        Me.no.Text = "No"
        Me.no.Width = 40
        '
        'id
        '
        Me.id.Text = "Id"
        Me.id.Width = 40
        '
        'exdate
        '
        Me.exdate.Text = "Date"
        Me.exdate.Width = 80
        '
        'guide
        '
        Me.guide.Text = "Guide"
        Me.guide.Width = 45
        '
        'cliantrefno
        '
        Me.cliantrefno.Text = "Client Ref No"
        Me.cliantrefno.Width = 90
        '
        'ourefno
        '
        Me.ourefno.Text = "Our Ref No"
        Me.ourefno.Width = 80
        '
        'ticketno
        '
        Me.ticketno.Text = "Ticket No"
        Me.ticketno.Width = 70
        '
        'agent
        '
        Me.agent.Text = "Agent"
        Me.agent.Width = 100
        '
        'name1
        '
        Me.name1.Text = "Name"
        Me.name1.Width = 120
        '
        'adult
        '
        Me.adult.Text = "Adult"
        Me.adult.Width = 45
        '
        'child
        '
        Me.child.Text = "Child"
        Me.child.Width = 45
        '
        'infent
        '
        Me.infent.Text = "Infant"
        Me.infent.Width = 45
        '
        'Excursion
        '
        Me.Excursion.Text = "Excursion"
        Me.Excursion.Width = 110
        '
        'Hotel
        '
        Me.Hotel.Text = "Hotel"
        Me.Hotel.Width = 110
        '
        'RoomNo
        '
        Me.RoomNo.Text = "Room No"
        Me.RoomNo.Width = 60
        '
        'TransferType
        '
        Me.TransferType.Text = "Transfer Type"
        Me.TransferType.Width = 90
        '
        'WhatappNo
        '
        Me.WhatappNo.Text = "Whatsapp No"
        Me.WhatappNo.Width = 100
        '
        'PUT
        '
        Me.PUT.Text = "PUT"
        Me.PUT.Width = 60
        '
        'Currrency
        '
        Me.Currrency.Text = "Currency"
        Me.Currrency.Width = 60
        '
        'Price
        '
        Me.Price.Text = "Price"
        Me.Price.Width = 70
        '
        'DiscountGivenPerson
        '
        Me.DiscountGivenPerson.Text = "Discount Given Person"
        Me.DiscountGivenPerson.Width = 110
        '
        'Discountpercentage
        '
        Me.Discountpercentage.Text = "Discount %"
        Me.Discountpercentage.Width = 70
        '
        'discountvalue
        '
        Me.discountvalue.Text = "Discount Value"
        Me.discountvalue.Width = 80
        '
        'diacountamount
        '
        Me.diacountamount.Text = "Discount Amount"
        Me.diacountamount.Width = 90
        '
        'sellingamount
        '
        Me.sellingamount.Text = "Selling Amount"
        Me.sellingamount.Width = 90
        '
        'cashcollected
        '
        Me.cashcollected.Text = "Cash Collected"
        Me.cashcollected.Width = 100
        '
        'Remarks
        '
        Me.Remarks.Text = "Remarks"
        Me.Remarks.Width = 120
        '
        'Status
        '
        Me.Status.Text = "Status"
        Me.Status.Width = 70
        '
        'refno
        '
        Me.refno.Text = "Ref No"
        Me.refno.Width = 70
        '
        'FrmFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 541)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tdate)
        Me.Controls.Add(Me.txtexcursion)
        Me.Controls.Add(Me.txtstatus)
        Me.Controls.Add(Me.txtrefno)
        Me.Controls.Add(Me.txttotal)
        Me.Controls.Add(Me.txtpax)
        Me.Controls.Add(Me.btnupdate)
        Me.Controls.Add(Me.btnnew)
        Me.Controls.Add(Me.btnedit)
        Me.Controls.Add(Me.btndeletec)
        Me.Controls.Add(Me.btnexport)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.lv1)
        Me.Name = "FrmFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Online Excursions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtexcursion As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents no As System.Windows.Forms.ColumnHeader
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents exdate As System.Windows.Forms.ColumnHeader
    Friend WithEvents guide As System.Windows.Forms.ColumnHeader
    Friend WithEvents cliantrefno As System.Windows.Forms.ColumnHeader
    Friend WithEvents ourefno As System.Windows.Forms.ColumnHeader
    Friend WithEvents ticketno As System.Windows.Forms.ColumnHeader
    Friend WithEvents agent As System.Windows.Forms.ColumnHeader
    Friend WithEvents name1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents adult As System.Windows.Forms.ColumnHeader
    Friend WithEvents child As System.Windows.Forms.ColumnHeader
    Friend WithEvents infent As System.Windows.Forms.ColumnHeader
    Friend WithEvents Excursion As System.Windows.Forms.ColumnHeader
    Friend WithEvents Hotel As System.Windows.Forms.ColumnHeader
    Friend WithEvents RoomNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents TransferType As System.Windows.Forms.ColumnHeader
    Friend WithEvents WhatappNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents PUT As System.Windows.Forms.ColumnHeader
    Friend WithEvents Currrency As System.Windows.Forms.ColumnHeader
    Friend WithEvents Price As System.Windows.Forms.ColumnHeader
    Friend WithEvents DiscountGivenPerson As System.Windows.Forms.ColumnHeader
    Friend WithEvents Discountpercentage As System.Windows.Forms.ColumnHeader
    Friend WithEvents discountvalue As System.Windows.Forms.ColumnHeader
    Friend WithEvents diacountamount As System.Windows.Forms.ColumnHeader
    Friend WithEvents sellingamount As System.Windows.Forms.ColumnHeader
    Friend WithEvents cashcollected As System.Windows.Forms.ColumnHeader
    Friend WithEvents Remarks As System.Windows.Forms.ColumnHeader
    Friend WithEvents Status As System.Windows.Forms.ColumnHeader
    Friend WithEvents refno As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabView As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttotal As System.Windows.Forms.TextBox
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents btnedit As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btndeletec As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtrefno As System.Windows.Forms.TextBox
    Friend WithEvents btnexport As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnupdate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtpax As System.Windows.Forms.TextBox
    Friend WithEvents lv2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
End Class
