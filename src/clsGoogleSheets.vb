' Pushes a DataTable into one sheet of a Google spreadsheet. It builds a Sheets client from a
' service-account JSON file under the application folder and clears columns A to ZZ of the sheet.
' It then writes the column names as row 1 and every data row beneath them as text. Any exception
' is shown in a message box and reported as False.
Imports System.IO
Imports Google
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Sheets.v4
Imports Google.Apis.Services
Imports Google.Apis.Sheets.v4.Data
Imports Google.Apis.Sheets.v4.SpreadsheetsResource

Public Class clsGoogleSheets
    Private Const JsonFile As String = "Google\sebaschicken-dc5878440242.json"

    Public Shared Function Actualizar(ByVal DT As DataTable, ByVal SpreadsheetID As String, ByVal Hoja As String) As Boolean
        Try
            'CONFIGURAMOS LA API

            Dim Ruta As String = Path.Combine(Application.StartupPath, JsonFile)
            Dim Credential As GoogleCredential = GoogleCredential.FromFile(Ruta).CreateScoped(SheetsService.Scope.Spreadsheets)
            Dim Servicio As New SheetsService(New BaseClientService.Initializer() With {.HttpClientInitializer = Credential, .ApplicationName = "EvtalinChicken"})

            'LIMPIAMOS LA HOJA
            Dim LimpiarR As New ClearValuesRequest
            ' The clear is its own request, so if the update below fails, the sheet stays empty
            ' and the function returns False.
            Servicio.Spreadsheets.Values.Clear(LimpiarR, SpreadsheetID, Hoja + "!A:ZZ").Execute()

            'COLOCAMOS VALORES

            'COLOCAMOS LOS NOMBRES DE LAS COLUMNAS

            Dim _rows As New List(Of IList(Of Object))
            _rows.Add(New List(Of Object)(From col As DataColumn In DT.Columns Select col.ColumnName))
            For Each fila As DataRow In DT.Rows
                ' Each cell is sent as its ToString, so DBNull becomes an empty string.
                _rows.Add(New List(Of Object)(From col As DataColumn In DT.Columns Select celda = fila(col.ColumnName).ToString))
            Next

            Dim _range As String = Hoja + "!A1"
            Dim Valor As New ValueRange With {.Values = _rows}
            Dim att As ValuesResource.UpdateRequest = Servicio.Spreadsheets.Values.Update(Valor, SpreadsheetID, _range)
            ' RAW stores the strings as given, without Sheets parsing them into numbers or
            ' formulas.
            att.ValueInputOption = SpreadsheetsResource.ValuesResource.UpdateRequest.ValueInputOptionEnum.RAW


            att.Execute()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function
End Class
