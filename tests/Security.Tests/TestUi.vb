<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Contesta los cuadros modales que abre un paso probado: cada 100 ms pasa cada formulario modal
''' abierto a la respuesta dada (que debe cerrarlo) o lo cierra, y cuenta los que ha visto.
''' </summary>
Public Class ModalAnswer
    Implements IDisposable
    Private WithEvents tmr As New Timer With {.Interval = 100}
    Private ReadOnly answer As Action(Of Form)
    Public ReadOnly Seen As New List(Of Form)

    Public Sub New(Optional answer As Action(Of Form) = Nothing)
        Me.answer = answer
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
            If Not Seen.Contains(f) Then Seen.Add(f)
            If answer Is Nothing Then f.Close() Else answer(f)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub
End Class
