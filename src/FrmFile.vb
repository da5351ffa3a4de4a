Imports System.Data.OleDb, System.IO
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmFile
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents ColumnHeader42 As ColumnHeader
    Friend WithEvents ColumnHeader43 As ColumnHeader
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents ColumnHeader117 As ColumnHeader
    Friend WithEvents lv4 As ListView
    Friend WithEvents view As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents TRNo As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents FromDate As ColumnHeader
    Friend WithEvents ToDate As ColumnHeader
    Friend WithEvents days As ColumnHeader
    Friend WithEvents dayFree As ColumnHeader
    Friend WithEvents otheramount As ColumnHeader
    Friend WithEvents Total As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents PaymentDate As ColumnHeader
    Friend WithEvents PaymentMethord As ColumnHeader
    Friend WithEvents PaidAmount As ColumnHeader
    Friend WithEvents PaymentReference As ColumnHeader
    Friend WithEvents lv5 As ListView
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents ColumnHeader29 As ColumnHeader
    Friend WithEvents ColumnHeader48 As ColumnHeader
    Friend WithEvents ColumnHeader49 As ColumnHeader
    Friend WithEvents ColumnHeader50 As ColumnHeader
    Friend WithEvents ColumnHeader51 As ColumnHeader
    Friend WithEvents ColumnHeader52 As ColumnHeader
    Friend WithEvents FirstApooval As ColumnHeader
    Friend WithEvents complete As ColumnHeader
    Friend WithEvents CreateUser As ColumnHeader
    Friend WithEvents Cdt As ColumnHeader
    Friend WithEvents EditUser As ColumnHeader
    Friend WithEvents edt As ColumnHeader
    Friend WithEvents Label4 As Label
    Friend WithEvents txttotdiscount As TextBox
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader53 As ColumnHeader
    Friend WithEvents ColumnHeader54 As ColumnHeader
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader55 As ColumnHeader
    Friend WithEvents ColumnHeader56 As ColumnHeader
    Friend WithEvents status1 As ColumnHeader
    Friend WithEvents ColumnHeader57 As ColumnHeader
    Friend WithEvents ColumnHeader58 As ColumnHeader
    Friend WithEvents btnprint As Button
    Friend WithEvents btnput As Button
    Friend WithEvents ColumnHeader59 As ColumnHeader
    Friend WithEvents ColumnHeader60 As ColumnHeader

    ''' <summary>
    ''' These are private to the class but shared by every part of this partial class, so all its
    ''' methods use the same connection, recordset and command. They are COM objects, so a
    ''' connection stays open until it is closed explicitly; garbage collection frees them at no
    ''' fixed time.
    ''' </summary>
    Private conn As ADODB.Connection
    Private rs As ADODB.Recordset
    Private cmd As ADODB.Command
    ''' <summary>
    ''' In VB.NET one As clause covers every name in the list, so both cs and sql are String. Dim at
    ''' class level declares private fields, and both start as Nothing.
    ''' </summary>
    Dim cs, sql As String
    ''' <summary>
    ''' ids starts at 0 until code assigns it, so a check against 0 cannot tell an unset value from
    ''' a real 0.
    ''' </summary>
    Dim ids As Integer

End Class
