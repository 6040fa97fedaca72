' Backs a new-library dialog. Continue rejects a blank name, inserts a T_Library row with the
' trimmed name, 0 and the current time twice, and sets the parent form's DialogResult to OK. On
' any error the result is reset to None so the dialog stays open. Load fills in the localized
' captions.
Imports ind.win
Imports ind.lang

Namespace encrypter
Public Class UcNewLibrary

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Try
            ' A name of only spaces counts as blank, and Exit Sub leaves DialogResult unchanged.
            If txtLibName.Text.Trim = "" Then
                Msg.mExclamation(UcNewLibraryLang.lblLibName_fillname, "")
                Exit Sub
            End If

            Dim bookAdapter As New LibraryDataSetTableAdapters.T_LibraryTableAdapter()


            ' The name is trimmed before it is stored, so " Docs " is saved as "Docs".
            bookAdapter.Insert(txtLibName.Text.Trim, 0, DateTime.Now, DateTime.Now)
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex2 As SqlServerCe.SqlCeException
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.None

            ' Only 25016 gets the duplicate-name message. Other SQL CE errors show their own.
            If ex2.NativeError = 25016 Then
                Msg.mError(UcNewLibraryLang.ExcepDuplicateName, "")
            Else
                Msg.mError(ex2, "")
            End If

        Catch ex As Exception
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.None
            Msg.mError(ex, "")

        End Try

    End Sub

    Private Sub UcNewLibrary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Title.Text = UcNewLibraryLang.lbl_Title
        lblLibName.Text = UcNewLibraryLang.lblLibName
        btnContinue.Text = UcNewLibraryLang.SaveButton

    End Sub

End Class
End Namespace
