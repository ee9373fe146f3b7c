''' <summary>
''' Edits the note and three URL values of the user selected in the main form's list and passes them
''' back through f.SetUserEdit when OK is clicked.
''' </summary>
Public Class frmUserEdit

    Dim EditNameStr As String

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        f.SetUserEdit(EditNameStr, txtNote.Text, txtUrl1.Text, txtUrl2.Text, txtUrl3.Text)

        ' Dispose closes the form without any other result being passed back.
        Me.Dispose()

    End Sub

    Private Sub frmUserEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' At least one list item must be selected, or SelectedItems(0) throws; the name is kept so
        ' SetUserEdit can find the row.
        EditNameStr = f.lvwMain.SelectedItems(0).SubItems(f.chdName.Index).Text
        lblUserName.Text = EditNameStr & " の編集"
        txtNote.Text = f.lvwMain.SelectedItems(0).SubItems(f.chdNote.Index).Text
        txtUrl1.Text = f.lvwMain.SelectedItems(0).SubItems(f.chdUrl1.Index).Text
        txtUrl2.Text = f.lvwMain.SelectedItems(0).SubItems(f.chdUrl2.Index).Text
        txtUrl3.Text = f.lvwMain.SelectedItems(0).SubItems(f.chdUrl3.Index).Text

    End Sub

End Class
