''' <summary>
''' Shown after the record file was read: returnYesNo 2 goes on with the record, 1 erases it.
''' </summary>
Public Class Form5

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        returnYesNo = 2
        Me.Close()
    End Sub

    Private Sub btnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErase.Click
        returnYesNo = 1
        Me.Close()
    End Sub
End Class
