Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Ayuda de las pruebas: contesta los MsgBox que el programa muestra y actúa sobre los formularios
''' que abre con ShowDialog. Corre en un Timer de WinForms, que sigue latiendo dentro de cada bucle
''' modal; las acciones se encolan con BeginInvoke para que un MsgBox dentro de ellas también se
''' conteste. Un formulario modal sin acción se cierra a los 15 segundos, para que nada se cuelgue.
''' </summary>
Public Class Dialogos
    Implements IDisposable

    Private WithEvents reloj As New Timer With {.Interval = 100}
    Public ReadOnly Mensajes As New List(Of String)
    ''' <summary>La respuesta cuando ya no quedan respuestas en la cola.</summary>
    Public Property PorDefecto As DialogResult = DialogResult.OK
    Private ReadOnly respuestas As New Queue(Of DialogResult)
    Private ReadOnly acciones As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly vistos As New Dictionary(Of Form, Date)

    Public Sub New(ParamArray respuestas As DialogResult())
        For Each r In respuestas
            Me.respuestas.Enqueue(r)
        Next
        reloj.Start()
    End Sub

    ''' <summary>Cuando se abra un formulario del tipo T, ejecuta la acción sobre él.</summary>
    Public Sub AlAbrir(Of T As Form)(accion As Action(Of T))
        acciones.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) accion(DirectCast(f, T))))
    End Sub

    ''' <summary>Acepta el próximo PrintDialog (en Mono, un formulario CommonDialog+DialogForm).</summary>
    Public Sub AceptarImpresion()
        acciones.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic), Sub(f) f.AcceptButton.PerformClick()))
    End Sub

    Public ReadOnly Property UltimoMensaje As String
        Get
            Return If(Mensajes.Count = 0, "", Mensajes(Mensajes.Count - 1))
        End Get
    End Property

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse f.IsDisposed Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                If vistos.ContainsKey(f) Then Continue For
                vistos(f) = Now
                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(respuestas.Count > 0, respuestas.Dequeue(), PorDefecto)
                Continue For
            End If
            Dim i = acciones.FindIndex(Function(a) a.Key Is f.GetType())
            If i >= 0 Then
                Dim accion = acciones(i).Value
                acciones.RemoveAt(i)
                vistos(f) = Now
                f.BeginInvoke(Sub() accion(f))
            ElseIf f.Modal Then
                If Not vistos.ContainsKey(f) Then vistos(f) = Now
                If (Now - vistos(f)).TotalSeconds > 15 Then
                    Mensajes.Add("SIN RESPUESTA: " & f.Name)
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Stop()
        reloj.Dispose()
    End Sub
End Class
