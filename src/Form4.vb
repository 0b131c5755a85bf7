''' <summary>
''' The yes/no question. The caller sets yesNoDialogueText, the two button texts and
''' yesNoFocusButton, and reads returnYesNo: 1 for the first button, 2 for the second.
''' </summary>
Public Class Form4
    ' はい/いいえ画面
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens over the message area right of the board, so a click on a button never lands on a
        ' board cell afterwards.
        Me.Left = Form1.Left + 370
        Me.Top = Form1.Top + 170

        lblText.Text = yesNoDialogueText
        Button1.Text = yesNoButton1Text
        Button2.Text = yesNoButton2Text
        If yesNoFocusButton = 2 Then
            Me.ActiveControl = Button2
        Else
            Me.ActiveControl = Button1
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        returnYesNo = 1
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        returnYesNo = 2
        Me.Close()
    End Sub
End Class
