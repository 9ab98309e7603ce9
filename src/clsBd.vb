Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' Wraps SQL Server access and three HTTP calls for a Windows Forms front end. Most methods take
''' SQL text or a stored procedure name, fill a new DataTable through SqlDataAdapter, and then
''' either load the rows into a control or return the first cell of the first row. Combo box loaders
''' add small structures whose ToString decides the visible text, so the selected item still carries
''' its id. The connection string comes from the shared cadenasql value: some methods read it at
''' call time, others use cadserver or Cn, which are fixed when the object is built. ValidaUser and
''' the grid loaders write shared variables such as xus_id, xloc_id and registrosGrilla. The RUC and
''' DNI lookups post JSON to a URL and token read from app settings and return a DataTable, and
''' ObtenerTokenAutenticacion returns a token or an error string.
''' </summary>
Public Class clsBd
    ''' <summary>
    ''' Built from cadenasql when the object is created and used only by verDatos and buscarid,
    ''' which let the adapter open and close it on each fill.
    ''' </summary>
    Dim Cn As New SqlConnection(cadenasql)
    ''' <summary>
    ''' Copy of cadenasql taken at construction, so methods that use cadserver keep the old server
    ''' if cadenasql changes later, while methods that read cadenasql directly follow the change.
    ''' </summary>
    Dim cadserver As String = cadenasql
    ''' <summary>
    ''' ToString returns nomlocal, so a combo box shows the local name while SelectedItem can be
    ''' cast back to read loc_id; LlenarArea never sets nomarea.
    ''' </summary>
    Public Structure Area
        Dim loc_id As Long
        Dim nomlocal As String
        Dim nomarea As String
        Public Overrides Function ToString() As String
            Return nomlocal
        End Function
    End Structure
    ''' <summary>
    ''' The combo box shows Placa, and id and Nro ride along for the code that reads the selection.
    ''' </summary>
    Public Structure Unidad
        Dim id As Long
        Dim Nro As String
        Dim Placa As String
        Public Overrides Function ToString() As String
            Return Placa
        End Function
    End Structure
    ''' <summary>
    ''' The combo box shows Nombre, and id identifies the chosen row.
    ''' </summary>
    Public Structure Empleado
        Dim id As Long
        Dim Nombre As String
        Public Overrides Function ToString() As String
            Return Nombre
        End Function
    End Structure

    ''' <summary>
    ''' No loader here fills Usuario; its display text is xusuario.
    ''' </summary>
    Public Structure Usuario
        Dim us_id As Integer
        Dim xusuario As String
        Public Overrides Function ToString() As String
            Return xusuario
        End Function
    End Structure

    ''' <summary>
    ''' Filled by llenaMineral; min_id holds tpmin_id.
    ''' </summary>
    Public Structure Mineral
        Dim min_id As Long
        Dim nombre As String
        Public Overrides Function ToString() As String
            Return nombre
        End Function
    End Structure
    ''' <summary>
    ''' Filled by llenaTurnos from the tur_id and tur_nombre columns.
    ''' </summary>
    Public Structure turno
        Dim tur_id As Integer
        Dim nombre As String
        Public Overrides Function ToString() As String
            Return nombre
        End Function
    End Structure
    Public Structure Actividad
        Dim act_id As Integer
        Dim actividad As String
        Public Overrides Function ToString() As String
            Return actividad
        End Function
    End Structure
    ''' <summary>
    ''' Holds only text, so a selected item gives back the name and no key.
    ''' </summary>
    Public Structure TipoActividad
        Dim tpactividad As String
        Public Overrides Function ToString() As String
            Return tpactividad
        End Function
    End Structure
    ''' <summary>
    ''' Like TipoActividad, only the name is kept, so a selection has no id.
    ''' </summary>
    Public Structure taller
        Dim nombre As String
        Public Overrides Function ToString() As String
            Return nombre
        End Function
    End Structure
    Public Structure Cajabanco
        Dim caja_id As Integer
        Dim caja As String
        Public Overrides Function ToString() As String
            Return caja
        End Function
    End Structure
    ''' <summary>
    ''' Runs caller-supplied SQL that must return caja_nro and Caja_nombre columns. Items are
    ''' appended without clearing the combo, so a second call lists every row again. Cells convert
    ''' implicitly to Integer and String, so a NULL in either column throws InvalidCastException.
    ''' </summary>
    Public Sub Llenarcaja(ByRef cbo As ComboBox, cad As String)
        Dim x As Cajabanco
        Dim da As New SqlDataAdapter(cad, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New Cajabanco With {
                    .caja_id = fila("caja_nro"),
                    .caja = fila("Caja_nombre")
                }
            cbo.Items.Add(x)
        Next
    End Sub
    'LLENAR COMBOS
    Public Sub LlenarTaller(ByRef cbo As ComboBox)
        Dim x As taller
        Dim mqsql As String
        ' Only rows with estado='Activo' are loaded, and the Taller column becomes each item's
        ' text; the combo is not cleared first.
        mqsql = "Select * from V_Taller Where estado='Activo'"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New taller With {
                    .nombre = fila("Taller")
                }
            cbo.Items.Add(x)
        Next
    End Sub
    ''' <summary>
    ''' Clears the ListView and then adds only the first column of each row, so any other columns
    ''' the query returns are ignored.
    ''' </summary>
    Public Sub LlenarListView(ByRef lstview As ListView, cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim fila As DataRow
        lstview.Items.Clear()
        For a As Integer = 0 To dt.Rows.Count - 1 Step 1
            fila = dt.Rows(a)
            lstview.Items.Add(fila(0))
        Next
    End Sub
    Public Sub LlenaTpActividad(ByRef cbo As ComboBox)
        Dim x As TipoActividad
        Dim mqsql As String
        ' The alias in "Order by 1" sorts by Concepto_Nombre, the only column selected.
        mqsql = "Select Concepto_Nombre from Conceptos Where Concepto_Alcance='PM' Order by 1"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New TipoActividad With {
                    .tpactividad = fila("Concepto_Nombre")
                }
            cbo.Items.Add(x)
        Next
    End Sub
    Public Sub LlenarArea(ByRef xcombo As ComboBox, cad As String)

        Dim x As Area
        ' Reads cadenasql at call time rather than cadserver, and needs loc_id and loc_nombre in
        ' the result.
        Dim da As New SqlDataAdapter(cad, cadenasql)
        Dim dt As New DataTable 'y una tabla
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New Area With {
                    .loc_id = fila("loc_id"),
                    .nomlocal = fila("loc_nombre")
            }
            xcombo.Items.Add(x)
        Next
    End Sub
    Public Sub LlenaUnidades(ByRef cbo As ComboBox)
        Dim x As Unidad
        Dim mqsql As String
        ' The comparison bus_nro<'a' is a string comparison under the column's collation, so only
        ' numbers that sort before the letter a are kept; rows are ordered by Bus_Nro.
        mqsql = "Select Bus_id,Bus_Nro,Bus_placa from T_Buses where bus_nro<'a' And bus_estado<>'INOPERATIVO' order by 2"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New Unidad With {
                    .id = fila("Bus_id"),
                    .Nro = fila("Bus_nro"),
                    .Placa = fila("Bus_placa")
                }
            cbo.Items.Add(x)
        Next
        ' The structures hold their own copies of the cell values, so disposing the table and
        ' adapter does not change what the combo shows.
        dt.Dispose()
        da.Dispose()
    End Sub
    Public Sub llenaEmpleado(ByRef cbo As ComboBox, Tipo As String)
        Dim x As Empleado
        Dim mqsql As String
        mqsql = "Select emp_id,Emp_Datos from v_empleados where Cargo=@Tipo and Estado='activo' order by Emp_datos"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        ' If(Tipo, "") sends an empty string when Tipo is Nothing, because a parameter whose value
        ' is Nothing counts as not supplied and makes the query fail.
        da.SelectCommand.Parameters.AddWithValue("@Tipo", If(Tipo, ""))
        Dim dt As New DataTable
        ' Any failure during the fill or conversion is shown in a message box. Rows already added
        ' stay in the combo, and the caller gets no signal.
        Try
            da.Fill(dt)
            For Each fila As DataRow In dt.Rows
                x = New Empleado With {
                .id = fila("emp_id"),
                .Nombre = fila("Emp_datos")
            }
                cbo.Items.Add(x)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Public Sub llenaTurnos(ByRef cbo As ComboBox)
        Dim x As turno
        Dim mqsql As String
        ' Select * relies on the tur_id and tur_nombre columns being present; this loader does not
        ' clear the combo.
        mqsql = "Select * from Turnos"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each fila As DataRow In dt.Rows
            x = New turno With {
                    .tur_id = fila("tur_id"),
                    .nombre = fila("tur_nombre")
                }
            cbo.Items.Add(x)
        Next
    End Sub
    Public Sub llenaMineral(ByRef cbo As ComboBox)
        Dim x As Mineral
        Dim mqsql As String
        mqsql = "Select * from TPMineral where tpmin_estado='Activo'"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        ' Clearing happens after the fill, so if the query throws, the combo keeps its previous
        ' items.
        cbo.Items.Clear()
        For Each fila As DataRow In dt.Rows
            x = New Mineral With {
                    .min_id = fila("tpmin_id"),
                    .nombre = fila("tpmin_nombre")
                }
            cbo.Items.Add(x)
        Next
    End Sub
    Public Sub llenaActividad(ByRef cbo As ComboBox)
        Dim x As Actividad
        Dim mqsql As String
        mqsql = "Select * from TPActividadIxneno"
        Dim da As New SqlDataAdapter(mqsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        ' Cleared after the fill, as in llenaMineral, so a failed query leaves the old list in
        ' place.
        cbo.Items.Clear()
        For Each fila As DataRow In dt.Rows
            x = New Actividad With {
                    .act_id = fila("tpact_id"),
                    .actividad = fila("tpact_nombre")
                }

            cbo.Items.Add(x)
        Next
    End Sub
    ''' <summary>
    ''' Runs caller-supplied login SQL and reads columns by position: 0 user id, 1 user name, 4
    ''' local name, 5 operation type, 6 level. When the query returns a row, it sets the shared
    ''' session variables and returns True. When cadenasql is empty, no branch returns a value, so
    ''' the function yields the Boolean default, False.
    ''' </summary>
    Public Function ValidaUser(cadsql As String, nlocal As String) As Boolean

        If cadenasql = "" Then
        Else
            Dim da As New SqlDataAdapter(cadsql, cadenasql)
            Dim dt As New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                xus_id = dt.Rows(0).Item(0)
                Xus = dt.Rows(0).Item(1)
                xlocalus = dt.Rows(0).Item(4)
                xcopera = dt.Rows(0).Item(5)

                ' UCase makes the match case-insensitive. For CAJA users, the local comes from the
                ' user row and overwrites xlocal; for everyone else, the xlocal value already set
                ' before the call is used.
                If UCase(xcopera) = "CAJA" Then
                    ' Replace doubles each single quote so the name stays one SQL literal; for
                    ' example, A'B becomes 'A''B'. buscarDato returns a Double, so loc_id and
                    ' loc_codestab must be numeric text.
                    xloc_id = buscarDato("Select loc_id From Locales Where loc_nombre='" & Replace(xlocalus, "'", "''") & "'")
                    codEstab = buscarDato("Select loc_codestab From Locales Where loc_nombre='" & Replace(xlocalus, "'", "''") & "'")
                    xnivel = dt.Rows(0).Item(6)
                    xlocal = xlocalus
                Else
                    xloc_id = buscarDato("Select loc_id From Locales Where loc_nombre='" & Replace(xlocal, "'", "''") & "'")
                    codEstab = buscarDato("Select loc_codestab From Locales Where loc_nombre='" & Replace(xlocal, "'", "''") & "'")
                    xnivel = dt.Rows(0).Item(6)
                End If

                Return True
            Else
                ' Only the id, user name and local are reset on a failed login; codEstab and
                ' xnivel keep their earlier values.
                xus_id = 0
                Xus = ""
                xloc_id = 0
                xlocal = ""
                Return False
            End If
        End If


    End Function
    ''' <summary>
    ''' Binds the whole result to the grid and stores the row count in registrosGrilla before
    ''' binding. A Fill exception is raised before the Try block, so it reaches the caller.
    ''' </summary>
    Public Sub LLenarGridview(ByRef Dgv1 As DataGridView, cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        registrosGrilla = dt.Rows.Count
        Dgv1.DataSource = dt
        Try
            If dt.Rows.Count = 0 Then
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs a stored procedure inside Using blocks, so the connection is disposed even on error.
    ''' The adapter opens and closes the connection itself during Fill. Errors are shown in a
    ''' message box, and the grid and registrosGrilla then keep their old values.
    ''' </summary>
    Public Sub LLenarGridview2(ByRef Dgv1 As DataGridView, storedProcedure As String, parametros As List(Of SqlParameter))
        Try
            Using Cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, Cn)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Agregar parámetros al comando si existen
                    If parametros IsNot Nothing Then
                        For Each param As SqlParameter In parametros
                            ' An SqlParameter can belong to only one command's collection, so
                            ' callers must pass new parameter objects on every call rather than
                            ' reuse a list.
                            cmd.Parameters.Add(param)
                        Next
                    End If

                    ' Crear un adaptador de datos y una tabla de datos
                    Dim da As New SqlDataAdapter(cmd)
                    Dim dt As New DataTable

                    ' Llenar la tabla de datos
                    da.Fill(dt)

                    ' Actualizar el contador de registros
                    registrosGrilla = dt.Rows.Count

                    ' Enlazar la tabla de datos al DataGridView
                    Dgv1.DataSource = dt
                End Using
            End Using
        Catch ex As Exception
            ' Manejar excepciones
            MsgBox("Error al llenar el DataGridView: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Opens its own connection, runs the procedure with the given parameters, and reports the
    ''' outcome only through message boxes; the caller gets no return value or exception.
    ''' </summary>
    Public Sub EjecutarSP(storedProcedure As String, parametros As List(Of SqlParameter))
        Try
            Using cn1 As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, cn1)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Agregar parámetros
                    If parametros IsNot Nothing Then
                        For Each param As SqlParameter In parametros
                            cmd.Parameters.Add(param)
                        Next
                    End If

                    ' Abrir conexión y ejecutar comando
                    cn1.Open()
                    ' Success depends only on this count. A procedure that returns no row counts
                    ' yields -1 here and shows the failure message.
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()

                    ' Manejar resultado
                    If rowsAffected > 0 Then
                        MsgBox("Operación realizada correctamente.", MsgBoxStyle.Information)
                    Else
                        MsgBox("No se pudo completar la operación.", MsgBoxStyle.Exclamation)
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al ejecutar el procedimiento almacenado: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Public Sub GuardarDatos(Cadsql As String)
        Dim CNN1 As New SqlConnection
        CNN1.ConnectionString = cadserver
        ' Open is outside the Try block, so connection errors reach the caller, while command
        ' errors are only shown in a message box. If the command throws, the connection is still
        ' closed afterwards.
        CNN1.Open()
        Dim Cmd1 As New SqlCommand
        Cmd1.CommandText = Cadsql
        Cmd1.Connection = CNN1
        Try
            ' The affected-row count is read but not acted on, so a statement that matches no rows
            ' looks the same as a successful one.
            If Cmd1.ExecuteNonQuery() <> 0 Then
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CNN1.Close()
    End Sub
    ''' <summary>
    ''' Executes any non-query SQL. The new connection is always closed at the State check, and
    ''' every exception reaches the caller.
    ''' </summary>
    Public Sub actualizaDato(ByVal sql As String)

        Using Cn As New SqlConnection(cadenasql)
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Dim cmd As New SqlCommand(sql, Cn)
            cmd.ExecuteNonQuery()
        End Using


    End Sub
    ''' <summary>
    ''' Has no declared return type, so it returns Object. ExecuteScalar's first cell is converted
    ''' to String, so zero rows give Nothing and a NULL cell throws InvalidCastException.
    ''' </summary>
    Public Function actualizaDato2(ByVal sql As String)

        Using Cn As New SqlConnection(cadenasql)
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Dim retornar As String
            Dim cmd As New SqlCommand(sql, Cn)
            retornar = cmd.ExecuteScalar
            Return retornar
        End Using


    End Function
    ''' <summary>
    ''' Returns the first cell as text, and VB converts it implicitly to the declared Double: "12.5"
    ''' becomes 12.5. Zero rows give 0, while a NULL or non-numeric cell throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function buscarDato(cadsql As String) As Double

        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0).ToString
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns the first cell unconverted as Object. Zero rows give Nothing, and a NULL cell comes
    ''' back as DBNull.Value, so callers must test for both.
    ''' </summary>
    Public Function BuscarDatoX(cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0)
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Binds the table as the data source, using column 0 as the value and column 1 as the display
    ''' text. The query must return at least two columns, or the Columns(1) lookup throws.
    ''' </summary>
    Public Sub LlenarCBO2(ByRef combo As ComboBox, cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        combo.DataSource = dt
        combo.ValueMember = dt.Columns(0).ColumnName
        combo.DisplayMember = dt.Columns(1).ColumnName

    End Sub
    ''' <summary>
    ''' Clears the combo and adds the raw first-column values, so no key is kept for a selection; it
    ''' reads cadenasql live.
    ''' </summary>
    Public Sub LlenarCBO(ByRef combo As ComboBox, cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim fila As Integer
        combo.Items.Clear()
        For fila = 0 To dt.Rows.Count - 1
            combo.Items.Add(dt.Rows(fila).Item(0))
        Next

    End Sub
    ''' <summary>
    ''' Same pattern as LlenarCBO for a ListBox, but it uses the cadserver string captured at
    ''' construction.
    ''' </summary>
    Public Sub LlenarLST(ByRef lista As ListBox, cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable

        da.Fill(dt)

        Dim fila As Integer
        lista.Items.Clear()

        For fila = 0 To dt.Rows.Count - 1
            lista.Items.Add(dt.Rows(fila).Item(0))
        Next
    End Sub
    ''' <summary>
    ''' Same first-column pattern for a CheckedListBox; every item is added unchecked, and any
    ''' earlier checks are lost when the list is cleared.
    ''' </summary>
    Public Sub Llenarchklst(ByRef chklist As CheckedListBox, cadsql As String)

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable

        da.Fill(dt)

        Dim fila As Integer
        chklist.Items.Clear()

        For fila = 0 To dt.Rows.Count - 1

            chklist.Items.Add(dt.Rows(fila).Item(0))

        Next
    End Sub
    Public Function buscarCodigo(cadsql As String) As Long

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            ' Val reads the leading number and ignores the rest, so "12abc" gives 12, and a NULL
            ' cell, whose text is "", gives 0. CLng then rounds halves to even, so 7.5 becomes 8
            ' and 6.5 becomes 6.
            Return CLng(Val(dt.Rows(0).Item(0).ToString & ""))
        Else
            Return 0
        End If

    End Function
    Public Function generarCodigo(cadsql As String) As Long

        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' VB converts the string to a number before adding, so "41" + 1 gives 42, which is
            ' then narrowed to Long. Zero rows give 1.
            Return (dt.Rows(0).Item(0).ToString + 1)
        Else
            Return 1
        End If

    End Function
    Public Function buscarDatostr(cadsql As String) As String

        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0).ToString & ""
        Else
            ' The Integer 0 is returned as the string "0" on zero rows, and a NULL cell gives "".
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Replaces the caller's dt with the grid's own bound table, not a copy. A non-table data
    ''' source throws on the cast, and an unbound grid gives Nothing.
    ''' </summary>
    Public Sub verDatosDT(ByRef dt As DataTable, ByRef grilla As DataGridView)
        dt = CType(grilla.DataSource, DataTable)
    End Sub
    ''' <summary>
    ''' Uses the shared Cn field; since the connection is closed, the adapter opens it for the fill
    ''' and closes it again.
    ''' </summary>
    Public Sub verDatos(ByRef grilla As DataGridView, ByRef cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn) 'instancia objeto de tipo SqlDataAdapter
        Dim dt As New DataTable 'y una tabla
        da.Fill(dt)
        grilla.DataSource = dt
    End Sub
    ''' <summary>
    ''' Returns the first cell as Object, or the Integer 0 when there are no rows, so the result's
    ''' type differs between the two cases.
    ''' </summary>
    Public Function buscarid(sql As String)

        Dim da As New SqlDataAdapter(sql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0)
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns a new, unbound table that the caller owns.
    ''' </summary>
    Public Function LlenarDT(cadsql As String) As DataTable

        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)

        Return dt

    End Function

    ''' <summary>
    ''' Looks up a taxpayer number by posting JSON with the configured token to the configured URL.
    ''' It returns a one-row table of 21 string columns on success. Any failure returns a single row
    ''' whose ruc column is "rucInvalido" and whose other columns are DBNull. When the URL is not
    ''' HTTPS, no request is sent, the function result is never assigned, and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function consultaRUCNubefact(ruc) As DataTable
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("UrlConsultaRuc")
        Dim token As String = System.Configuration.ConfigurationManager.AppSettings("TokenConsultaRuc")
        Dim nofacturar As String = ""
        Dim dt As New DataTable


        ' The order of these columns must match the argument order in the later dt.Rows.Add call,
        ' which fills them by position.
        Dim col2 As New DataColumn
        col2.DataType = System.Type.GetType("System.String")
        col2.ColumnName = "ruc"

        Dim col3 As New DataColumn
        col3.DataType = System.Type.GetType("System.String")
        col3.ColumnName = "razon"

        Dim col4 As New DataColumn
        col4.DataType = System.Type.GetType("System.String")
        col4.ColumnName = "estado"

        Dim col5 As New DataColumn
        col5.DataType = System.Type.GetType("System.String")
        col5.ColumnName = "domicilio"

        Dim col6 As New DataColumn
        col6.DataType = System.Type.GetType("System.String")
        col6.ColumnName = "ubigeo"

        Dim col7 As New DataColumn
        col7.DataType = System.Type.GetType("System.String")
        col7.ColumnName = "tipovia"

        Dim col8 As New DataColumn
        col8.DataType = System.Type.GetType("System.String")
        col8.ColumnName = "nombrevia"

        Dim col9 As New DataColumn
        col9.DataType = System.Type.GetType("System.String")
        col9.ColumnName = "codzona"

        Dim col10 As New DataColumn
        col10.DataType = System.Type.GetType("System.String")
        col10.ColumnName = "tipozona"

        Dim col11 As New DataColumn
        col11.DataType = System.Type.GetType("System.String")
        col11.ColumnName = "numero"

        Dim col12 As New DataColumn
        col12.DataType = System.Type.GetType("System.String")
        col12.ColumnName = "interior"

        Dim col13 As New DataColumn
        col13.DataType = System.Type.GetType("System.String")
        col13.ColumnName = "lote"

        Dim col14 As New DataColumn
        col14.DataType = System.Type.GetType("System.String")
        col14.ColumnName = "dpto"

        Dim col15 As New DataColumn
        col15.DataType = System.Type.GetType("System.String")
        col15.ColumnName = "manzana"

        Dim col16 As New DataColumn
        col16.DataType = System.Type.GetType("System.String")
        col16.ColumnName = "kilometro"

        Dim col17 As New DataColumn
        col17.DataType = System.Type.GetType("System.String")
        col17.ColumnName = "departamento"

        Dim col18 As New DataColumn
        col18.DataType = System.Type.GetType("System.String")
        col18.ColumnName = "provincia"

        Dim col19 As New DataColumn
        col19.DataType = System.Type.GetType("System.String")
        col19.ColumnName = "distrito"

        Dim col20 As New DataColumn
        col20.DataType = System.Type.GetType("System.String")
        col20.ColumnName = "direccion"

        Dim col21 As New DataColumn
        col21.DataType = System.Type.GetType("System.String")
        col21.ColumnName = "direccionfull"

        Dim col22 As New DataColumn
        col22.DataType = System.Type.GetType("System.String")
        col22.ColumnName = "update"
        'Adding it in the column definition

        dt.Columns.Add(col2)
        dt.Columns.Add(col3)
        dt.Columns.Add(col4)
        dt.Columns.Add(col5)
        dt.Columns.Add(col6)
        dt.Columns.Add(col7)
        dt.Columns.Add(col8)
        dt.Columns.Add(col9)
        dt.Columns.Add(col10)
        dt.Columns.Add(col11)
        dt.Columns.Add(col12)
        dt.Columns.Add(col13)
        dt.Columns.Add(col14)
        dt.Columns.Add(col15)
        dt.Columns.Add(col16)
        dt.Columns.Add(col17)
        dt.Columns.Add(col18)
        dt.Columns.Add(col19)
        dt.Columns.Add(col20)
        dt.Columns.Add(col21)
        dt.Columns.Add(col22)


        ' The request body has exactly two properties, token and ruc, and the ruc value is sent as
        ' given.
        Dim jsonData = New JObject(
                New JProperty("token", token),
                New JProperty("ruc", ruc)
        )

        Try
            Dim escribe As Uri = New Uri(url)
            Dim postData = jsonData.ToString()

            If (escribe.Scheme = Uri.UriSchemeHttps) Then
                Dim httpWReq As HttpWebRequest = DirectCast(WebRequest.Create(escribe), HttpWebRequest)
                httpWReq.Method = "POST"
                ' ContentLength is the string's character count, and the StreamWriter must write
                ' exactly that many bytes for the request to be sent.
                httpWReq.ContentLength = postData.Length
                httpWReq.ContentType = "application/json"
                Dim swOne As StreamWriter = New StreamWriter(httpWReq.GetRequestStream())
                swOne.Write(postData)
                swOne.Close()

                Dim response As HttpWebResponse = DirectCast(httpWReq.GetResponse(), HttpWebResponse)
                Dim srOne = New StreamReader(response.GetResponseStream())
                Dim rsp As String = srOne.ReadToEnd()
                response.Close()

                Dim respuesta As JObject = JObject.Parse(rsp)
                ' A JSON boolean true becomes the text "True", which is what the comparison
                ' checks. A missing success field gives Nothing, whose ToString throws, so that
                ' case ends in the general Catch block.
                Dim success As String = respuesta("success").ToString()

                If success = "True" Then
                    Dim razon As String = respuesta("nombre_o_razon_social").ToString()
                    Dim estado As String = respuesta("estado_del_contribuyente").ToString()
                    Dim domicilio As String = respuesta("condicion_de_domicilio").ToString()
                    Dim ubigeo As String = respuesta("ubigeo").ToString()
                    Dim tipovia As String = respuesta("tipo_de_via").ToString()
                    Dim nombrevia As String = respuesta("nombre_de_via").ToString()
                    Dim codzona As String = respuesta("codigo_de_zona").ToString()
                    Dim tipozona As String = respuesta("tipo_de_zona").ToString()
                    Dim numero As String = respuesta("numero").ToString()
                    Dim interior As String = respuesta("interior").ToString()
                    Dim lote As String = respuesta("lote").ToString()
                    Dim dpto As String = respuesta("dpto").ToString()
                    Dim manzana As String = respuesta("manzana").ToString()
                    Dim kilometro As String = respuesta("kilometro").ToString()
                    Dim departamento As String = respuesta("departamento").ToString()
                    Dim provincia As String = respuesta("provincia").ToString()
                    Dim distrito As String = respuesta("distrito").ToString()
                    Dim direccion As String = respuesta("direccion").ToString()
                    Dim direccionfull As String = respuesta("direccion_completa").ToString()
                    Dim ultimaactu As String = respuesta("ultima_actualizacion").ToString()

                    ' The values are passed in column order, so ultima_actualizacion lands in the
                    ' update column. If any field is missing from the response, its ToString
                    ' throws before the row is added, and the caller gets only the marker row.
                    dt.Rows.Add(ruc, razon, estado, domicilio, ubigeo, tipovia, nombrevia, codzona, tipozona, numero, interior, lote, dpto, manzana, kilometro, departamento, provincia, distrito, direccion, direccionfull, ultimaactu)

                    consultaRUCNubefact = dt
                    Exit Function
                Else
                    ' A false success flag returns the same marker row as a network failure, so
                    ' callers cannot tell the two apart.
                    dt.Rows.Add("rucInvalido") : Return dt
                End If
            End If
        Catch ex As WebException
            ' Both branches do the same thing. GetResponse throws WebException for non-success
            ' HTTP statuses and connection failures, and either way the result is the marker row.
            If Err.Number = 5 Then
                nofacturar = "-1"
                dt.Rows.Add("rucInvalido")
            Else
                nofacturar = "-1"
                dt.Rows.Add("rucInvalido")
            End If

            ' These lines give col2 the type and name it already has, so the table does not
            ' change.
            col2.DataType = System.Type.GetType("System.String")
            col2.ColumnName = "ruc"

            consultaRUCNubefact = dt
        Catch ex As Exception
            nofacturar = "-1"
            dt.Rows.Add("rucInvalido")
            consultaRUCNubefact = dt
        End Try

    End Function

    ''' <summary>
    ''' Uses the same URL and token settings as the RUC lookup and sends dni in place of ruc. On
    ''' success it returns a two-column row of dni and nombre_completo. Failures return one row
    ''' whose dni column holds an error marker, and a non-HTTPS URL returns Nothing.
    ''' </summary>
    Public Function consultaDNINubefact(dni) As DataTable
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("UrlConsultaRuc")
        Dim token As String = System.Configuration.ConfigurationManager.AppSettings("TokenConsultaRuc")
        Dim nofacturar As String = ""
        Dim dt As New DataTable


        Dim col2 As New DataColumn
        col2.DataType = System.Type.GetType("System.String")
        col2.ColumnName = "dni"

        Dim col3 As New DataColumn
        col3.DataType = System.Type.GetType("System.String")
        col3.ColumnName = "nombre_completo"

        'Adding it in the column definition

        dt.Columns.Add(col2)
        dt.Columns.Add(col3)


        Dim jsonData = New JObject(
                New JProperty("token", token),
                New JProperty("dni", dni)
        )

        Try
            Dim escribe As Uri = New Uri(url)
            Dim postData = jsonData.ToString()

            If (escribe.Scheme = Uri.UriSchemeHttps) Then
                Dim httpWReq As HttpWebRequest = DirectCast(WebRequest.Create(escribe), HttpWebRequest)
                httpWReq.Method = "POST"
                httpWReq.ContentLength = postData.Length
                httpWReq.ContentType = "application/json"
                Dim swOne As StreamWriter = New StreamWriter(httpWReq.GetRequestStream())
                swOne.Write(postData)
                swOne.Close()

                Dim response As HttpWebResponse = DirectCast(httpWReq.GetResponse(), HttpWebResponse)
                Dim srOne = New StreamReader(response.GetResponseStream())
                Dim rsp As String = srOne.ReadToEnd()
                response.Close()

                Dim respuesta As JObject = JObject.Parse(rsp)
                Dim success As String = respuesta("success").ToString()

                ' dni2 is read back from the response rather than copied from the argument, so the
                ' row shows the number as the service reports it.
                If success = "True" Then
                    Dim dni2 As String = respuesta("dni").ToString()
                    Dim nombre As String = respuesta("nombre_completo").ToString()

                    dt.Rows.Add(dni2, nombre)

                    consultaDNINubefact = dt
                    Exit Function
                Else
                    dt.Rows.Add("DNI Invalido") : Return dt
                End If
            End If
        Catch ex As WebException
            ' Inside the WebException handler, Err.Number 5 gives the marker "DNI Invalido" and
            ' any other value gives "DNI Incorrecto". Exceptions that are not WebExceptions also
            ' give "DNI Invalido".
            If Err.Number = 5 Then
                nofacturar = "-1"
                dt.Rows.Add("DNI Invalido")
            Else
                nofacturar = "-1"
                dt.Rows.Add("DNI Incorrecto")
            End If

            col2.DataType = System.Type.GetType("System.String")
            col2.ColumnName = "dni"

            consultaDNINubefact = dt
        Catch ex As Exception
            nofacturar = "-1"
            dt.Rows.Add("DNI Invalido")
            consultaDNINubefact = dt
        End Try

    End Function


    ''' <summary>
    ''' Posts {"username","password"} as UTF-8 JSON and blocks on the result. On success it returns
    ''' the response's token field. Otherwise it returns text starting with "Error: " plus the
    ''' status, or "Excepción: " plus a message, so callers must check those prefixes before using
    ''' the value as a token.
    ''' </summary>
    Public Function ObtenerTokenAutenticacion(ByVal urlAutenticacion As String, ByVal usuario As String, ByVal contraseña As String) As String
        Using client As New HttpClient()
            Try
                ' Serializar el usuario y la contraseña en formato JSON
                Dim datos As New With {
                    .username = usuario,
                    .password = contraseña
                }

                ' The anonymous type's property names become the JSON keys username and password.
                Dim json As String = JsonConvert.SerializeObject(datos)
                Dim content As New StringContent(json, Encoding.UTF8, "application/json")

                ' Enviar la solicitud POST de autenticación y obtener la respuesta
                Dim responseMessage As HttpResponseMessage = client.PostAsync(urlAutenticacion, content).Result

                If responseMessage.IsSuccessStatusCode Then
                    ' Si la solicitud fue exitosa, leer el contenido de la respuesta
                    Dim responseContent As String = responseMessage.Content.ReadAsStringAsync().Result

                    ' Deserializar la respuesta JSON
                    Dim responseObject As Object = JsonConvert.DeserializeObject(responseContent)

                    ' Extraer el token del campo "token" de la respuesta
                    Return responseObject("token").ToString()
                Else
                    ' Si la solicitud no fue exitosa, devolver el error
                    Return String.Format("Error: {0} - {1}", responseMessage.StatusCode, responseMessage.ReasonPhrase)
                End If
            Catch ex As Exception
                ' Blocking on .Result wraps failures in AggregateException, so ex.Message here is
                ' the wrapper's message. A response with no token field also lands here, because
                ' Nothing.ToString throws.
                Return String.Format("Excepción: {0}", ex.Message)
            End Try
        End Using
    End Function


End Class
