''' <summary>
''' Runs the text of the first rich text box as a SQL Server Compact command on the library table
''' adapter's connection, then appends either the affected-row count or the error message to the
''' second box; only failures outside the query, such as creating the adapter, reach
''' ind.win.Msg.mError.
''' </summary>
Public Class FrmDDBBInspector

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Dim da As LibraryDataSetTableAdapters.T_LibraryTableAdapter
            da = New LibraryDataSetTableAdapters.T_LibraryTableAdapter
            Try
                da.Connection.Open()

                Dim command As New SqlServerCe.SqlCeCommand(Me.RichTextBox1.Text, da.Connection)

                Dim i As Integer
                ' ExecuteNonQuery returns the number of rows changed, or -1 for statements such as
                ' SELECT that change none.
                i = command.ExecuteNonQuery
                da.Connection.Close()
                Me.RichTextBox2.AppendText("Result of query: " & i & vbCr)
            Catch ex As Exception
                Me.RichTextBox2.AppendText("Result of query: " & ex.Message & vbCr)
            Finally
                ' Closes again here so the connection is released even when the command throws;
                ' closing an already closed connection does nothing.
                If da IsNot Nothing AndAlso Not da.Connection Is Nothing Then da.Connection.Close()
            End Try
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub
End Class
