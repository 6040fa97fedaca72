<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Contesta los cuadros modales que abre un paso probado: cada 100 ms pasa cada formulario modal
''' abierto a la respuesta dada (que debe cerrarlo o hacerlo avanzar) o lo cierra, y cuenta los que
''' ha visto. La respuesta corre desde el bucle del propio cuadro (BeginInvoke), no dentro del
''' temporizador, para que un cuadro que ella abra se conteste igual. Un error de la respuesta cierra
''' el cuadro y se lanza al terminar.
''' </summary>
Public Class ModalAnswer
    Implements IDisposable
    Private WithEvents tmr As New Timer With {.Interval = 100}
    Private ReadOnly answer As Action(Of Form)
    Private ReadOnly answering As New HashSet(Of Form)
    Private answerError As Exception
    Public ReadOnly Seen As New List(Of Form)

    Public Sub New(Optional answer As Action(Of Form) = Nothing)
        Me.answer = answer
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
            If Not Seen.Contains(f) Then Seen.Add(f)
            If answer Is Nothing Then f.Close() : Continue For
            If Not answering.Add(f) Then Continue For
            f.BeginInvoke(Sub()
                              Try
                                  answer(f)
                              Catch ex As Exception
                                  If answerError Is Nothing Then answerError = ex
                                  f.Close()
                              Finally
                                  answering.Remove(f)
                              End Try
                          End Sub)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
        If answerError IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(answerError).Throw()
    End Sub
End Class

''' <summary>
''' Pasos comunes de las pruebas de ventana.
''' </summary>
Public Module TestUi
    ''' <summary>
    ''' Pasa los mensajes de la ventana hasta que cond se cumple o pasan los segundos dados.
    ''' </summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 15) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not cond() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return cond()
    End Function

    ''' <summary>
    ''' Texto de un cuadro de Msg: el MessageBox de Mono lo guarda en su campo msgbox_text.
    ''' </summary>
    Public Function BoxText(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function
End Module

''' <summary>
''' Base de las pruebas sobre la base de datos de librerias y el explorador del programa: una base
''' nueva en una carpeta temporal propia, la fila de ficheros recientes en OCGlobal (como
''' frmMain_Load) y el explorador (UCExplorer) en una ventana, como frmMain lo muestra tras la
''' contraseña.
''' </summary>
Public MustInherit Class ExplorerTestBase
    Implements IDisposable

    Protected ReadOnly tempDir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly appDataBase As String = ind.LibraryDataSetTableAdapters.TableAdapterBase.DataBaseFile
    Protected ReadOnly host As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Drawing.Point(0, 0), .Size = New Drawing.Size(640, 480)}
    Protected ReadOnly explorer As New ind.UCExplorer With {.Dock = DockStyle.Fill}

    Public Sub New()
        ind.LibraryDataSetTableAdapters.TableAdapterBase.DataBaseFile = Path.Combine(tempDir, "Library.sdf")
        ind.crypt.OCGlobal.libraryRecentFilesRow = New ind.LibraryDataSetTableAdapters.T_LibraryTableAdapter().GetDtLibraryRecentFiles()(0)
        ind.settings.SettingsShortcut.SettingsLink.ExplorerLastFolder = ""
        host.Controls.Add(explorer)
    End Sub

    Protected Sub ShowExplorer()
        host.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Una libreria nueva, Docs, abierta en una pestaña del explorador.</summary>
    Protected Function OpenNewLibrary() As ind.UCCryptExplorer
        Dim ta As New ind.LibraryDataSetTableAdapters.T_LibraryTableAdapter
        ta.Insert("Docs", 0, Date.Now, Date.Now)
        ShowExplorer()
        Return explorer.LoadLibrary(ta.GetDataByName("Docs")(0)).ucLib
    End Function

    ''' <summary>Suelta las rutas dadas sobre el control, como las suelta el explorador.</summary>
    Protected Shared Sub DropFiles(target As Control, ParamArray paths As String())
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(target, {New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    ''' <summary>Un fichero nuevo en la carpeta temporal, con el contenido dado.</summary>
    Protected Function NewFile(name As String, Optional data As Byte() = Nothing) As String
        Dim p As String = Path.Combine(tempDir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllBytes(p, If(data, Text.Encoding.UTF8.GetBytes(name)))
        Return p
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Dispose()
        ind.LibraryDataSetTableAdapters.TableAdapterBase.DataBaseFile = appDataBase
        Try
            Directory.Delete(tempDir, True)
        Catch
        End Try
    End Sub
End Class
