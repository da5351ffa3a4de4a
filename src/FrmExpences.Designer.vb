<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExpences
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
        Me.fdate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tdate1 = New System.Windows.Forms.DateTimePicker()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.btncomplete = New System.Windows.Forms.Button()
        Me.btnfirstap = New System.Windows.Forms.Button()
        Me.btnsecondap = New System.Windows.Forms.Button()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "From"
        '
        'fdate1
        '
        Me.fdate1.CustomFormat = "yyyy-MM-dd"
        Me.fdate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fdate1.Location = New System.Drawing.Point(60, 15)
        Me.fdate1.Name = "fdate1"
        Me.fdate1.Size = New System.Drawing.Size(120, 20)
        Me.fdate1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(195, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "To"
        '
        'tdate1
        '
        Me.tdate1.CustomFormat = "yyyy-MM-dd"
        Me.tdate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tdate1.Location = New System.Drawing.Point(230, 15)
        Me.tdate1.Name = "tdate1"
        Me.tdate1.Size = New System.Drawing.Size(120, 20)
        Me.tdate1.TabIndex = 1
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(370, 12)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(120, 27)
        Me.btnsearch.TabIndex = 2
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'btncomplete
        '
        Me.btncomplete.Location = New System.Drawing.Point(500, 12)
        Me.btncomplete.Name = "btncomplete"
        Me.btncomplete.Size = New System.Drawing.Size(120, 27)
        Me.btncomplete.TabIndex = 3
        Me.btncomplete.Text = "Complete"
        Me.btncomplete.UseVisualStyleBackColor = True
        '
        'btnfirstap
        '
        Me.btnfirstap.Location = New System.Drawing.Point(630, 12)
        Me.btnfirstap.Name = "btnfirstap"
        Me.btnfirstap.Size = New System.Drawing.Size(120, 27)
        Me.btnfirstap.TabIndex = 4
        Me.btnfirstap.Text = "First Approval"
        Me.btnfirstap.UseVisualStyleBackColor = True
        '
        'btnsecondap
        '
        Me.btnsecondap.Location = New System.Drawing.Point(760, 12)
        Me.btnsecondap.Name = "btnsecondap"
        Me.btnsecondap.Size = New System.Drawing.Size(120, 27)
        Me.btnsecondap.TabIndex = 5
        Me.btnsecondap.Text = "Second Approval"
        Me.btnsecondap.UseVisualStyleBackColor = True
        '
        'lv1
        '
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.Add("", 30)
        Me.lv1.Columns.Add("No", 90)
        Me.lv1.Columns.Add("Id", 90)
        Me.lv1.Columns.Add("Sheet No", 90)
        Me.lv1.Columns.Add("Date", 90)
        Me.lv1.Columns.Add("Name", 90)
        Me.lv1.Columns.Add("Description", 90)
        Me.lv1.Columns.Add("Amount", 90)
        Me.lv1.Columns.Add("Payment Date", 90)
        Me.lv1.Columns.Add("Payment Methord", 90)
        Me.lv1.Columns.Add("Payment Reference", 90)
        Me.lv1.Columns.Add("Create User", 90)
        Me.lv1.Columns.Add("Created At", 90)
        Me.lv1.Columns.Add("Edit User", 90)
        Me.lv1.Columns.Add("Edited At", 90)
        Me.lv1.Columns.Add("Status", 90)
        Me.lv1.Columns.Add("First Approval", 90)
        Me.lv1.Columns.Add("Second Approval", 90)
        Me.lv1.Columns.Add("Complete", 90)
        Me.lv1.FullRowSelect = True
        Me.lv1.GridLines = True
        Me.lv1.Location = New System.Drawing.Point(12, 50)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(868, 400)
        Me.lv1.TabIndex = 6
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'FrmExpences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 462)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fdate1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tdate1)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.btncomplete)
        Me.Controls.Add(Me.btnfirstap)
        Me.Controls.Add(Me.btnsecondap)
        Me.Controls.Add(Me.lv1)
        Me.Name = "FrmExpences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expenses"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents btncomplete As System.Windows.Forms.Button
    Friend WithEvents btnfirstap As System.Windows.Forms.Button
    Friend WithEvents btnsecondap As System.Windows.Forms.Button
    Friend WithEvents lv1 As System.Windows.Forms.ListView
End Class
