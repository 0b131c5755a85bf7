Imports System.Windows.Forms

' The game keeps its state in modules and in the My.Forms default instances.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Helpers

    ' The program's default instances, as its own code reaches them.
    ReadOnly Property Form1 As Global.TileGame.Form1
        Get
            Return Global.TileGame.My.MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property Form2 As Global.TileGame.Form2
        Get
            Return Global.TileGame.My.MyProject.Forms.Form2
        End Get
    End Property

    ''' <summary>
    ''' Starts a new game as Form1.new_game does, with the record emptied, on a board given as four
    ''' rows such as "-WB-" (W white, B blue).
    ''' </summary>
    Sub NewPosition(ParamArray rows() As String)
        initialize()
        Array.Clear(rev_pattern, 0, rev_pattern.Length)
        turn_count = 0 : hit_count = 0 : hum_hit_count = 0 : examine_flag = 0 : win_flag = 0
        For m = 1 To BOARD_SIZE
            For n = 1 To BOARD_SIZE
                bd(m, n, 0) = CShort("-WB".IndexOf(rows(m - 1)(n - 1)))
            Next
        Next
    End Sub

    Function BoardText() As String
        Dim s = ""
        For m = 1 To BOARD_SIZE
            For n = 1 To BOARD_SIZE
                s &= "-WB"(bd(m, n, 0))
            Next
            s &= If(m < BOARD_SIZE, "/", "")
        Next
        Return s
    End Function

    ''' <summary>
    ''' Runs action while a timer answers each modal window that opens with the button that pick
    ''' chooses. Returns what was asked, in order: a Form4 question's text, else the window's type.
    ''' An exception that the windows' message loop caught is thrown again here.
    ''' </summary>
    Function Answering(pick As Func(Of Form, IButtonControl), action As Action) As List(Of String)
        Dim asked As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim caught As Exception = Nothing
        Dim onException As Threading.ThreadExceptionEventHandler = Sub(sender, e) caught = e.Exception
        AddHandler Application.ThreadException, onException
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' A window that was hidden and is shown again is asked again.
                    Dim shown = Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Modal AndAlso w.Visible).ToList()
                    answered.IntersectWith(shown)
                    For Each f In shown.Except(answered).ToList()
                        answered.Add(f)
                        asked.Add(If(TypeOf f Is Form4, DirectCast(f, Form4).lblText.Text, f.GetType().Name))
                        pick(f).PerformClick()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        RemoveHandler Application.ThreadException, onException
        If caught IsNot Nothing Then Throw caught
        Return asked
    End Function
End Module
