Public Class FrmDDBBInspector

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Dim da As LibraryDataSetTableAdapters.T_LibraryTableAdapter
            da = New LibraryDataSetTableAdapters.T_LibraryTableAdapter
            Try
                da.Connection.Open()

                ' The query text runs exactly as typed, with no parameters or checks.
                Dim command As New SqlServerCe.SqlCeCommand(Me.RichTextBox1.Text, da.Connection)

                Dim i As Integer
                Dim reader = command.ExecuteReader
                ' Each row returned goes to the result box, its values separated by " | ".
                While reader.Read
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    Me.RichTextBox2.AppendText(String.Join(" | ", values) & vbLf)
                End While
                i = reader.RecordsAffected
                reader.Close()
                da.Connection.Close()
                ' Then the count of rows changed (none for a SELECT).
                Me.RichTextBox2.AppendText("Result of query: " & i & vbCr)
            Catch ex As Exception
                ' Query errors go to the result box, so the outer handler only sees failures
                ' outside this block.
                Me.RichTextBox2.AppendText("Result of query: " & ex.Message & vbCr)
            Finally
                ' Closes again in case the query threw before the close above.
                If da IsNot Nothing AndAlso Not da.Connection Is Nothing Then da.Connection.Close()
            End Try
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub
End Class
