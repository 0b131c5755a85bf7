''' <summary>
''' A dialog that lists the level_list table. On Load it builds one text line per row 1 to 4,
''' appending entries from index SIZE_SIZE (16) down to 1, and puts the lines in the four labels.
''' Each value is right-aligned in a three-character field: "  " &amp; "7" gives "  7", and "  "
''' &amp; "12" trimmed to three gives " 12". The form is kept on top, and Button1 closes it. The
''' text shows whatever initialize stored, or zeros if it has not run.
''' </summary>
Public Class Form9

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim s2 As String = "レベル１ "
        Dim s3 As String = "レベル２ "
        Dim s4 As String = "レベル３ "
        Dim s5 As String = "レベル４ "


        i = SIZE_SIZE

        Do
            s2 = s2 & Strings.Right("  " & level_list(1, i).ToString.Trim, 3)
            i = i - 1
        Loop Until (i < 1)

        i = SIZE_SIZE

        Do
            s3 = s3 & Strings.Right("  " & level_list(2, i).ToString.Trim, 3)
            i = i - 1
        Loop Until (i < 1)

        i = SIZE_SIZE

        Do
            s4 = s4 & Strings.Right("  " & level_list(3, i).ToString.Trim, 3)
            i = i - 1
        Loop Until (i < 1)

        i = SIZE_SIZE

        Do
            s5 = s5 & Strings.Right("  " & level_list(4, i).ToString.Trim, 3)
            i = i - 1
        Loop Until (i < 1)

        lblLebel1.Text = s2
        lblLebel2.Text = s3
        lblLebel3.Text = s4
        lblLebel4.Text = s5

        Me.TopMost = True

    End Sub
End Class
