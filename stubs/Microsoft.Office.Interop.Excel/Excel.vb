' Stand-in for Microsoft.Office.Interop.Excel (Excel is a Windows program): the members the
' export screens call. When the code makes Excel visible, each sheet that holds cells is written
' as a CSV file "<yyyyMMdd_HHmmss_fff>_<sheet>.csv" in the folder "Excel" beside the program.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private _visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks()

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then Mostrar()
            End Set
        End Property

        Private Sub Mostrar()
            Dim carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")
            Directory.CreateDirectory(carpeta)
            Dim marca = DateTime.Now.ToString("yyyyMMdd_HHmmss_fff")
            For Each libro In Workbooks.Lista
                For Each hoja In libro.Worksheets.Lista
                    If hoja.Celdas.Count > 0 Then hoja.GuardarCsv(Path.Combine(carpeta, marca & "_" & hoja.Name & ".csv"))
                Next
            Next
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Lista As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim libro As New Workbook()
            Lista.Add(libro)
            Return libro
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets()

        Friend Sub New()
            Worksheets.Add()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Lista As New List(Of Worksheet)

        Public Function Add() As Object
            Dim hoja As New Worksheet("Hoja" & (Lista.Count + 1))
            Lista.Insert(0, hoja)
            Return hoja
        End Function
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Celdas As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Friend Sub New(nombre As String)
            Name = nombre
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Rows and Columns give the same whole-sheet range as Cells here, so indexing them works
        ''' as Cells does; in Excel, Rows(n) and Columns(n) pick a row or a column.
        ''' </summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        Friend Sub GuardarCsv(archivo As String)
            Dim filas = Celdas.Keys.Max(Function(k) k.Item1)
            Dim columnas = Celdas.Keys.Max(Function(k) k.Item2)
            Dim texto As New StringBuilder()
            For r As Integer = 1 To filas
                Dim valores As New List(Of String)
                For c As Integer = 1 To columnas
                    Dim v As Object = Nothing
                    Celdas.TryGetValue(Tuple.Create(r, c), v)
                    Dim s = If(v Is Nothing OrElse TypeOf v Is DBNull, "", Convert.ToString(v, CultureInfo.InvariantCulture))
                    If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    valores.Add(s)
                Next
                texto.AppendLine(String.Join(",", valores))
            Next
            File.WriteAllText(archivo, texto.ToString(), New UTF8Encoding(False))
        End Sub
    End Class

    ' A cell, a row (Fila > 0, Columna = 0) or the whole sheet (both 0).
    Public Class Range
        Private ReadOnly hoja As Worksheet
        Private ReadOnly fila As Integer, columna As Integer

        Friend Sub New(hoja As Worksheet, fila As Integer, columna As Integer)
            Me.hoja = hoja : Me.fila = fila : Me.columna = columna
        End Sub

        Public ReadOnly Property Font As New Font()
        Public Property HorizontalAlignment As Object

        Default Public Property Item(row As Object, Optional column As Object = Nothing) As Object
            Get
                Return New Range(hoja, CInt(row), If(column Is Nothing, 0, CInt(column)))
            End Get
            Set(value As Object)
                hoja.Celdas(Tuple.Create(CInt(row), CInt(column))) = value
            End Set
        End Property

        ''' <summary>
        ''' Does nothing here; Excel's AutoFit resizes the columns or rows to fit their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

End Namespace
