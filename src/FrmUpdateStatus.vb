' Applies an approval decision to the checked rows of another form's list view, writing each one
' through that form's change_status method. The caller sets form_id before Apply is clicked. It
' selects the list (FrmTr or FrmExpences), the status field to write and the column values a
' checked row must hold to qualify. A success message and close happen only when at least one row
' qualified; otherwise an error shows and the dialog stays open.
Imports System.Configuration

Public Class FrmUpdateStatus

    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cmd As ADODB.Command

    ''' <summary>
    ''' Read while the form is constructed; if the "constr" entry is missing, ConnectionStrings
    ''' returns Nothing and reading ConnectionString throws before the form exists.
    ''' </summary>
    Dim cs As String = ConfigurationManager.ConnectionStrings("constr").ConnectionString
    Dim sql As String

    Public dt_aprovel_data As New DataTable
    ''' <summary>
    ''' Left at 0, no branch in btnapply_Click matches, so Apply does nothing.
    ''' </summary>
    Public form_id As Integer = 0
    Dim status_id As Integer = 0

    ''' <summary>
    ''' Each call creates new connection, recordset and command objects, replacing earlier ones, and
    ''' binds the command to the newly opened connection.
    ''' </summary>
    Public Sub connetdb()
        '---connet db
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        cmd = New ADODB.Command

        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    Private Sub FrmUpdateStatus_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub btnapply_Click(sender As Object, e As EventArgs) Handles btnapply.Click
        ' Only the exact, case-sensitive text "Done" gives 1; "done", an empty box or any other
        ' text gives 0.
        If txtaprovel.Text = "Done" Then
            status_id = 1
        Else
            status_id = 0
        End If


        ' Set to 1 as soon as one row passes its branch's filter and is written; the messages
        ' below depend on it.
        Dim updated_any As Integer = 0
        If form_id = 1 Then
            For index = 0 To FrmTr.lv1.Items.Count - 1
                ' A row counts only if it is checked, column 22 is not "Active" and column 23 is
                ' not "Pending". And evaluates every operand, so all three columns are read even
                ' for unchecked rows.
                If FrmTr.lv1.Items(index).Checked = True And FrmTr.lv1.Items(index).SubItems(22).Text <> "Active" And FrmTr.lv1.Items(index).SubItems(23).Text <> "Pending" Then
                    updated_any = 1
                    ' Column 2 holds the record id. CInt throws on non-numeric text such as "" and
                    ' stops the loop partway, leaving earlier rows already written.
                    FrmTr.change_status(CInt(FrmTr.lv1.Items(index).SubItems(2).Text), "status", status_id)
                End If
            Next
            If updated_any = 1 Then
                If updated_any = 1 Then
                    MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")
                    Me.Close()
                Else
                    MsgBox("Please Check Tr Payment Status", MsgBoxStyle.Critical, "Error")
                End If
            Else
                ' Also shown when rows are checked but none passes the column filter.
                MsgBox("Please Select the Tr from list", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 2 Then
            For index = 0 To FrmTr.lv1.Items.Count - 1
                ' Requires column 23 to be "Done" and column 26 to be empty. Qualifying rows get
                ' their "firstap" field written instead of "status".
                If FrmTr.lv1.Items(index).Checked = True And FrmTr.lv1.Items(index).SubItems(23).Text = "Done" And FrmTr.lv1.Items(index).SubItems(26).Text = "" Then
                    updated_any = 1
                    FrmTr.change_status(CInt(FrmTr.lv1.Items(index).SubItems(2).Text), "firstap", status_id)
                End If
            Next
            If updated_any = 1 Then
                If updated_any = 1 Then
                    MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")
                    Me.Close()
                Else
                    MsgBox("Please Check Tr Complete Status", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please Select the Tr from list", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 3 Then
        ElseIf form_id = 4 Then
            For index = 0 To FrmExpences.lv1.Items.Count - 1
                ' Column 10 must be non-empty, column 15 "Active" and column 16 "Done". Such rows
                ' get "complet_status" written.
                If FrmExpences.lv1.Items(index).Checked = True And FrmExpences.lv1.Items(index).SubItems(10).Text <> "" And FrmExpences.lv1.Items(index).SubItems(15).Text = "Active" And FrmExpences.lv1.Items(index).SubItems(16).Text = "Done" Then
                    updated_any = 1
                    FrmExpences.change_status(CInt(FrmExpences.lv1.Items(index).SubItems(2).Text), "complet_status", status_id)
                End If
            Next
            If updated_any = 1 Then
                If updated_any = 1 Then
                    MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")
                    ' Re-runs the expenses form's search handler, so its list shows the statuses
                    ' just written.
                    FrmExpences.btnsearch.PerformClick()
                    Me.Close()
                Else
                    MsgBox("Please Check Expence Sheet Payment Status", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please Select the Expence Sheet from list", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 5 Then
            For index = 0 To FrmExpences.lv1.Items.Count - 1
                ' Column 7 is compared as text, so only the exact string "0.00" is excluded. For
                ' example, "0" or "0.0" passes this test. Column 17 must be "Pending" and column
                ' 10 empty.
                If FrmExpences.lv1.Items(index).Checked = True And FrmExpences.lv1.Items(index).SubItems(15).Text = "Active" And FrmExpences.lv1.Items(index).SubItems(7).Text <> "0.00" And FrmExpences.lv1.Items(index).SubItems(17).Text = "Pending" And FrmExpences.lv1.Items(index).SubItems(10).Text = "" Then
                    updated_any = 1
                    FrmExpences.change_status(CInt(FrmExpences.lv1.Items(index).SubItems(2).Text), "firstap", status_id)
                End If
            Next
            If updated_any = 1 Then
                If updated_any = 1 Then
                    MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")
                    FrmExpences.btnsearch.PerformClick()
                    Me.Close()
                Else
                    MsgBox("Please Check Expence Sheet Payment Status", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please Select the Expence Sheet from list", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 6 Then
            For index = 0 To FrmExpences.lv1.Items.Count - 1
                ' Column 16 must be "Done", column 18 "Pending", column 15 "Active" and column 10
                ' empty. This writes "secondap".
                If FrmExpences.lv1.Items(index).Checked = True And FrmExpences.lv1.Items(index).SubItems(10).Text = "" And FrmExpences.lv1.Items(index).SubItems(16).Text = "Done" And FrmExpences.lv1.Items(index).SubItems(18).Text = "Pending" And FrmExpences.lv1.Items(index).SubItems(15).Text = "Active" Then
                    updated_any = 1
                    FrmExpences.change_status(CInt(FrmExpences.lv1.Items(index).SubItems(2).Text), "secondap", status_id)
                End If
            Next
            If updated_any = 1 Then
                If updated_any = 1 Then
                    MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")
                    FrmExpences.btnsearch.PerformClick()
                    Me.Close()
                Else
                    MsgBox("Please Check Expence Sheet Payment Status", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please Select the Expence Sheet from list", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 7 Then
            ' No rows are scanned in this branch, so updated_any is still 0 and the error message
            ' is shown.
            If updated_any = 1 Then
                MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")

                Me.Close()
            Else
                MsgBox("Please Check Row status", MsgBoxStyle.Critical, "Error")
            End If
        ElseIf form_id = 8 Then
            ' As with form_id 7, updated_any is still 0 here, so only the error path runs.
            If updated_any = 1 Then
                MsgBox("Successfully Updated list item", MsgBoxStyle.Information, "Successful")

                Me.Close()
            Else
                MsgBox("Please Check Row status", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

End Class
