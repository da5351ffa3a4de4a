' Plain stand-in for Excel, a host program that cannot be had here: only the members FrmExport
' uses. It keeps the cells it is given and, when made Visible, writes each sheet's cells as a CSV
' file into the folder that the EXCEL_STUB_DIR environment variable names, else the temp folder.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Class Application
        Public ReadOnly Workbooks As New Workbooks(Me)
        Public UserControl As Boolean
        Public ActiveWorkbook As Workbook

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                If value Then
                    For Each book As Workbook In Workbooks.list
                        book.ActiveSheet.save()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly list As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Dim book As New Workbook(app)
            list.Add(book)
            app.ActiveWorkbook = book
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly ActiveSheet As Worksheet
        Public ReadOnly Styles As New Styles

        Friend Sub New(ByVal app As Application)
            ActiveSheet = New Worksheet(app)
        End Sub
    End Class

    Public Class Styles
        ''' <summary>
        ''' The style is neither kept nor named here, unlike Excel, where Styles.Add adds a named
        ''' style to the workbook that cells can then use.
        ''' </summary>
        Public Function Add(ByVal Name As String) As Style
            Return New Style
        End Function
    End Class

    Public Class Style
        Public ReadOnly Font As New Font
        Public ReadOnly Interior As New Interior
    End Class

    Public Class Font
        Public Bold As Boolean
        Public Size As Double
        Public Name As String
    End Class

    Public Class Interior
        Public Color As Object
    End Class

    Public Class Borders
        Public LineStyle As Object
    End Class

    ''' <summary>
    ''' Cells(row, column) is a cell: read, it gives the cell's Range; set, it keeps the value.
    ''' </summary>
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Public Style As Object
        Public ReadOnly Borders As New Borders

        Friend Sub New(ByVal sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                ' The Range returned is not tied to any cell, so Style and Borders set on it are
                ' dropped. In Excel they would format that cell.
                Return New Range(sheet)
            End Get
            Set(ByVal value As Object)
                sheet.values((row, column)) = value
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Does nothing here, unlike Excel, where AutoFit widens columns to fit their contents.
        ''' </summary>
        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Application As Application
        Friend ReadOnly values As New Dictionary(Of (Integer, Integer), Object)

        Friend Sub New(ByVal app As Application)
            Application = app
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        Friend Sub save()
            Dim folder As String = Environment.GetEnvironmentVariable("EXCEL_STUB_DIR")
            If String.IsNullOrEmpty(folder) Then
                folder = Path.GetTempPath()
            End If
            Dim rows As Integer = values.Keys.Select(Function(k) k.Item1).DefaultIfEmpty(0).Max()
            Dim columns As Integer = values.Keys.Select(Function(k) k.Item2).DefaultIfEmpty(0).Max()
            Dim lines As New List(Of String)
            For r As Integer = 1 To rows
                Dim cells As New List(Of String)
                For c As Integer = 1 To columns
                    Dim value As Object = Nothing
                    values.TryGetValue((r, c), value)
                    cells.Add("""" & Convert.ToString(value).Replace("""", """""") & """")
                Next
                lines.Add(String.Join(",", cells))
            Next
            File.WriteAllLines(Path.Combine(folder, "export_" & DateTime.Now.Ticks & ".csv"), lines)
        End Sub
    End Class

End Namespace
