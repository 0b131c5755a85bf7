''' <summary>
''' Keeps the game window and its log in step with shared state. It paints onto g, sets properties
''' on Form1's controls and appends coloured text to Form2's RichTextBox1. draw_board_all paints the
''' tiles around the board edge, and draw_board paints the playing cells from bd at third index 0;
''' blinkAll calls them in that order to restore the picture after a flash. The flash routines
''' switch tile faces between white and blue, force a repaint with Refresh and pause with
''' Thread.Sleep, so they hold the calling thread for their whole run. addLogData, setCharacterColor
''' and disp_board share allLogData, logData and coloringNum, and the text colour must be set before
''' each append.
''' </summary>
Module Module3

    ''' <summary>
    ''' Rewrites all six status labels from the two message lines and the shared counters, then
    ''' repaints them at once.
    ''' </summary>
    Public Sub draw_message(ByVal str1 As String, ByVal str2 As String)
        ' The trailing full-width spaces pad the text, so a short message still spans the label
        ' like a longer one.
        Form1.lblMessage1.Text = str1 & "　　　　　　　　　　　　　　"
        Form1.lblMessage2.Text = str2 & "　　　　　　　　　　　　　　"
        Form1.lblHumanWin.Text = "あなた　" & win_count_human.ToString() & " 勝　　"
        Form1.lblCompWin.Text = "わたし　" & win_count_comp.ToString() & " 勝　　"
        ' The memory label gets no trailing padding, unlike the two message lines and the two win
        ' labels above it.
        Form1.lblMemoryCount.Text = mem_count.ToString() & " の盤形を記録"
        ' Only the depth label sits inside Try. If Mid throws, the five labels above already hold
        ' their new text, and the Update calls below still run. For example, searchDepth = 3 takes
        ' the third character, so the sentence shows "３".
        Try
            ' Mid picks the full-width digit for depths 1 to 4. A depth of 0 or less makes Mid
            ' throw, and the label is then blanked. A depth above 4 yields an empty string, so the
            ' sentence shows with no digit.
            Form1.lblSearchDepth.Text = "先読みの深さはレベル" & Mid("１２３４", searchDepth, 1) & "です"
        Catch
            ' After a failed Mid the label is overwritten with plain spaces, so no earlier depth
            ' sentence stays on screen.
            Form1.lblSearchDepth.Text = "                                   "
        End Try

        ' Update paints each label now instead of waiting for the message loop, so the text
        ' appears even if the caller keeps the thread busy straight after.
        Form1.lblMessage1.Update()
        Form1.lblMessage2.Update()
        Form1.lblMemoryCount.Update()
        Form1.lblSearchDepth.Update()
        Form1.lblHumanWin.Update()
        Form1.lblCompWin.Update()
    End Sub

    ''' <summary>
    ''' Draws only the frame outside the 4×4 board. White tiles fill columns 0 and 5 of rows 1 to 4,
    ''' and blue tiles fill rows 0 and 5 of columns 1 to 4. The playing cells and the corners are
    ''' left untouched.
    ''' </summary>
    Public Sub draw_board_all()

        ' Each drawing method repeats this palette, so the tile colours here must match draw_board
        ' and the flash routines for a frame tile to look like a board tile of its colour. brush2
        ' and brush3 give the white face and its slightly greyer inner fill. brush5 and brush6
        ' give the blue face and its darker inner fill.
        Dim brush1 As New SolidBrush(Color.FromArgb(216, 208, 200)) 'background
        Dim brush2 As New SolidBrush(Color.White)        'white
        Dim brush3 As New SolidBrush(Color.FromArgb(250, 249, 249)) 'white
        Dim brush5 As New SolidBrush(Color.FromArgb(23, 46, 192))
        Dim brush6 As New SolidBrush(Color.FromArgb(17, 39, 176))
        ' brush8 is the shadow for both white and blue tiles, so only the face, the inner fill and
        ' the bevel pens change between the two colours.
        Dim brush8 As New SolidBrush(Color.FromArgb(124, 128, 157))    'grayish blue
        Dim brush9 As New SolidBrush(Color.FromArgb(210, 201, 192))

        Dim i, j As Integer
        ' Both loops share i and j. This one holds the column at the two frame columns and walks
        ' the rows, which gives the white tiles left and right of the board.
        For j = 1 To BOARD_SIZE
            ' The step equals the end value, so the inner loop runs just twice, with i = 0 and i =
            ' SIZE_PLUS. The corner cells, where both indices are frame indices, are reached by
            ' neither loop.
            For i = 0 To SIZE_PLUS Step SIZE_PLUS
                ' A cell at column i, row j sits at x = 62*i + 12, y = 62*j + 12. For i = j = 1
                ' that is (74, 74). The 56×56 shadow goes there. The face is the same size shifted
                ' 6 px up and left, to (68, 68). The 50×50 inner fill at (74, 74) leaves a 6 px
                ' lighter rim on the face's top and left. Cells are 62 apart, so the next face
                ' begins at 130, exactly where this shadow ends.
                g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                ' Shadow, then face, then inner fill is the order that makes the tile look raised.
                ' Painting the shadow last would cover the face's lower right, and painting the
                ' face last would hide the inner fill.
                g.FillRectangle(brush2, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush3, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                ' A new pen is made for every tile. The light grey pen draws the right-hand bevel,
                ' and the darker grey pen assigned below draws the bottom bevel.
                Dim pen As Pen = New Pen(Color.FromArgb(221, 219, 219))
                ' These two-pixel lines run down the face's right edge (x = 124 and 125 for i = 1)
                ' and along its bottom edge. They give the raised bevel; the same four lines recur
                ' for every tile drawn in this module.
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                ' The second right-edge line is one pixel further right and starts and ends one
                ' pixel lower. Together the two lines form a two-pixel edge whose ends are offset
                ' by a pixel rather than square.
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                pen = New Pen(Color.FromArgb(162, 162, 162))
                ' The bottom lines run from one pixel past the face's left edge to the right-edge
                ' column. They are drawn after the right-edge lines, so the darker bottom colour
                ' wins at the corner pixel the two share.
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)
            Next
        Next

        ' In this loop i is the column running 1 to 4 and j picks the top or bottom frame row, the
        ' reverse of the first loop.
        For i = 1 To BOARD_SIZE
            ' Together the two loops give the white tiles the side columns and the blue tiles the
            ' top and bottom rows. blinkAll uses the same split when it picks each side's frame
            ' cells.
            For j = 0 To SIZE_PLUS Step SIZE_PLUS
                g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                ' Blue tiles use exactly the same geometry as white ones. Only brush5, brush6 and
                ' the two blue pens take the place of the white face, the inner fill and the grey
                ' pens.
                g.FillRectangle(brush5, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush6, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                ' The lighter blue pen on the right edge and the darker blue pen along the bottom
                ' keep the light-right, dark-bottom bevel of the white tiles.
                Dim pen As Pen = New Pen(Color.FromArgb(16, 36, 166))
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                pen = New Pen(Color.FromArgb(13, 29, 139))
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                ' The second bottom line sits one pixel lower and one pixel further right, so the
                ' bevel under a tile is two pixels deep, like its right edge.
                g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws the current position from bd(row, column, 0). 0 is an empty well, 1 a white tile and 2
    ''' a blue tile. Any other value leaves the cell as it was.
    ''' </summary>
    Public Sub draw_board()
        ' brush1 and brush9 here are lighter than the same-named brushes in draw_board_all and
        ' blinkAll. They give the empty cell's background and its well. The tile brushes are the
        ' same in every method.
        Dim brush1 As New SolidBrush(Color.FromArgb(237, 228, 218)) 'background
        Dim brush2 As New SolidBrush(Color.White)        'white
        Dim brush3 As New SolidBrush(Color.FromArgb(250, 249, 249)) 'white
        Dim brush5 As New SolidBrush(Color.FromArgb(23, 46, 192))
        Dim brush6 As New SolidBrush(Color.FromArgb(17, 39, 176))
        Dim brush8 As New SolidBrush(Color.FromArgb(124, 128, 157))    'grayish blue
        Dim brush9 As New SolidBrush(Color.FromArgb(230, 220, 209))

        Dim i, j As Integer
        ' Both indices start at 1 and stop at BOARD_SIZE, so only the playing cells are painted.
        ' The frame ring at 0 and SIZE_PLUS is left to draw_board_all.
        For j = 1 To BOARD_SIZE
            For i = 1 To BOARD_SIZE
                ' The cell value is read from bd with the row first and the column second, at
                ' third index 0. disp_board reads the same row and column order at a third index
                ' the caller chooses.
                Select Case bd(j, i, 0)
                    Case 0
                        ' An empty cell first covers the whole 62×62 pitch from the face corner.
                        ' For i = j = 1 that is 68..130, which spans both the face (68..124) and
                        ' the shadow (74..130). A tile that has just been removed therefore leaves
                        ' nothing behind. Only then is the 56×56 well drawn.
                        g.FillRectangle(brush1, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_STEP, TILE_STEP)
                        ' The well uses the same position and size as a tile's shadow rectangle,
                        ' so it lines up with where a tile's shadow would lie.
                        g.FillRectangle(brush9, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                    Case 1
                        ' Unlike an empty cell, a tile does not clear the whole pitch first. The
                        ' face and the shadow overlap everywhere except two notches, as wide as
                        ' the 6-pixel offset, at the cell's top right and bottom left. Those
                        ' notches keep their earlier colour, apart from where the bevel lines
                        ' cross them.
                        g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                        g.FillRectangle(brush2, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                        g.FillRectangle(brush3, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                        Dim pen As Pen = New Pen(Color.FromArgb(221, 219, 219))
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                        ' Each pen is disposed once its two lines are drawn and before the
                        ' variable takes the darker pen, so no pen outlives its case.
                        pen.Dispose()
                        pen = New Pen(Color.FromArgb(162, 162, 162))
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)
                        pen.Dispose()

                    ' Case 2 takes the same steps as Case 1 with the blue brushes and pens. A
                    ' change to tile geometry must therefore be made in both cases and in every
                    ' other copy in this module.
                    Case 2
                        g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                        g.FillRectangle(brush5, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                        g.FillRectangle(brush6, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                        Dim pen As Pen = New Pen(Color.FromArgb(16, 36, 166))
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                        pen.Dispose()
                        pen = New Pen(Color.FromArgb(13, 29, 139))
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                        g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)
                        pen.Dispose()
                End Select
            Next
        Next
        ' All cells share these brushes, so they are disposed only after both loops. Disposing
        ' them inside the loop would leave later cells drawing with a disposed brush.
        brush1.Dispose()
        brush2.Dispose()
        brush5.Dispose()
        brush3.Dispose()
        brush6.Dispose()
        brush8.Dispose()
        brush9.Dispose()
        ' Setting Enabled to False and then True leaves PictureBox1 enabled, whatever state it had
        ' before.
        Form1.PictureBox1.Enabled = False
        Form1.PictureBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Flashes every tile of one side together with that side's frame cells. 1 is the white side,
    ''' whose frame is columns 0 and 5. Any other value is the blue side, whose frame is rows 0 and
    ''' 5. Each of the 5 cycles is two 100 ms phases, so the flash blocks the calling thread for
    ''' about 1 s plus drawing time.
    ''' </summary>
    Public Sub blinkAll(ByVal humanOrComp As Integer)
        ' These colours match draw_board_all's palette, including its darker background and well
        ' brushes, not the lighter ones in draw_board.
        Dim brush1 As New SolidBrush(Color.FromArgb(216, 208, 200)) 'background
        Dim brush2 As New SolidBrush(Color.White)        'white
        Dim brush3 As New SolidBrush(Color.FromArgb(250, 249, 249)) 'white
        Dim brush5 As New SolidBrush(Color.FromArgb(23, 46, 192))
        Dim brush6 As New SolidBrush(Color.FromArgb(17, 39, 176))
        Dim brush8 As New SolidBrush(Color.FromArgb(124, 128, 157))    'grayish blue
        Dim brush9 As New SolidBrush(Color.FromArgb(210, 201, 192))

        ' k only counts the five cycles and plays no part in choosing cells or coordinates.
        Dim i, j, k As Integer

        ' The white side (1) draws its first phase in white and its second in blue, and the other
        ' branch reverses this, so in this method each side flashes first in its own colour. With
        ' humanOrComp = 2, for example, every cell whose bd value is 2 and every top and bottom
        ' frame cell goes blue, then white, five times.
        If humanOrComp = 1 Then
            For k = 1 To 5
                ' Both loops run from 0 to SIZE_PLUS, so the frame ring and the corners are tested
                ' as well as the playing cells.
                For j = 0 To SIZE_PLUS
                    For i = 0 To SIZE_PLUS
                        ' bd is read at indices 0 to 5 in both board dimensions here, so it must
                        ' be sized to hold the frame ring around the 4×4 board, not just 1 to 4.
                        If bd(j, i, 0) = humanOrComp Or (j >= 1 And j <= BOARD_SIZE And i = 0) Or (j >= 1 And j <= BOARD_SIZE And i = SIZE_PLUS) Then
                            g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush2, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush3, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                            Dim pen As Pen = New Pen(Color.FromArgb(221, 219, 219))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                            pen = New Pen(Color.FromArgb(162, 162, 162))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)
                        End If
                    Next
                Next
                ' Refresh paints at once. The thread then sleeps without pumping messages, so a
                ' plain invalidate would show nothing until the whole flash was over.
                Form1.PictureBox1.Refresh()
                System.Threading.Thread.Sleep(100)

                ' Each cycle ends with the tiles in the other side's colour. That is why the real
                ' board is redrawn after the loop.
                For j = 0 To SIZE_PLUS
                    For i = 0 To SIZE_PLUS
                        ' This is the same cell test as the first phase, so exactly the cells lit
                        ' a moment ago are repainted in the other colour and no others.
                        If bd(j, i, 0) = humanOrComp Or (j >= 1 And j <= BOARD_SIZE And i = 0) Or (j >= 1 And j <= BOARD_SIZE And i = SIZE_PLUS) Then
                            g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush5, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush6, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                            Dim pen As Pen = New Pen(Color.FromArgb(16, 36, 166))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                            pen = New Pen(Color.FromArgb(13, 29, 139))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)

                        End If
                    Next
                Next
                ' After this Refresh and pause the cycle repeats. On the fifth pass the lit cells
                ' are left blue until the redraw after the If.
                Form1.PictureBox1.Refresh()
                System.Threading.Thread.Sleep(100)
            Next
        Else
            ' The blue side's frame is the top and bottom rows, columns 1 to BOARD_SIZE. These are
            ' the tiles draw_board_all paints blue.
            For k = 1 To 5
                For j = 0 To SIZE_PLUS
                    For i = 0 To SIZE_PLUS
                        ' Here the frame test holds j at 0 or SIZE_PLUS and ranges i, the
                        ' transpose of the white side's test. Corners again flash only when bd
                        ' holds the side's value there.
                        If bd(j, i, 0) = humanOrComp Or (i >= 1 And i <= BOARD_SIZE And j = 0) Or (i >= 1 And i <= BOARD_SIZE And j = SIZE_PLUS) Then
                            g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush5, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush6, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                            Dim pen As Pen = New Pen(Color.FromArgb(16, 36, 166))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                            pen = New Pen(Color.FromArgb(13, 29, 139))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)

                        End If
                    Next
                Next
                Form1.PictureBox1.Refresh()
                System.Threading.Thread.Sleep(100)
                ' The second phase paints the same cells white, so the last cycle leaves the blue
                ' side's cells white until the redraw below.
                For j = 0 To SIZE_PLUS
                    For i = 0 To SIZE_PLUS
                        If bd(j, i, 0) = humanOrComp Or (i >= 1 And i <= BOARD_SIZE And j = 0) Or (i >= 1 And i <= BOARD_SIZE And j = SIZE_PLUS) Then
                            g.FillRectangle(brush8, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush2, TILE_STEP * i + LEFT_MERGIN - 6, TILE_STEP * j + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                            g.FillRectangle(brush3, TILE_STEP * i + LEFT_MERGIN, TILE_STEP * j + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                            Dim pen As Pen = New Pen(Color.FromArgb(221, 219, 219))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + 2, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                            pen = New Pen(Color.FromArgb(162, 162, 162))
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE)
                            g.DrawLine(pen, TILE_STEP * i + LEFT_MERGIN - 6 + 2, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * i + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * j + TOP_MERGIN - 6 + TILE_SIZE + 1)

                        End If
                    Next
                Next
                Form1.PictureBox1.Refresh()
                System.Threading.Thread.Sleep(100)
            Next
        End If
        ' The frame is drawn before the cells, so the board is left exactly as draw_board_all and
        ' draw_board render it, whatever colour the last flash phase left.
        draw_board_all()
        draw_board()
    End Sub

    ''' <summary>
    ''' Flashes one tile. ii is the row and is used for y; jj is the column and is used for x, the
    ''' reverse of the argument order. The white side flashes 3 cycles and the blue side 4. Each
    ''' phase lasts 100 ms.
    ''' </summary>
    Public Sub blinkTile(ByVal ii As Integer, ByVal jj As Integer, ByVal humanOrComp As Integer)
        Dim brush1 As New SolidBrush(Color.FromArgb(216, 208, 200)) 'background
        Dim brush2 As New SolidBrush(Color.White)        'white
        Dim brush3 As New SolidBrush(Color.FromArgb(250, 249, 249)) 'white
        Dim brush5 As New SolidBrush(Color.FromArgb(23, 46, 192))
        Dim brush6 As New SolidBrush(Color.FromArgb(17, 39, 176))
        Dim brush8 As New SolidBrush(Color.FromArgb(124, 128, 157))    'grayish blue
        Dim brush9 As New SolidBrush(Color.FromArgb(230, 220, 209))

        ' The white side ends on the blue phase and the blue side ends on the white phase. The
        ' tile keeps that colour until the board is drawn again.
        If humanOrComp = 1 Then
            ' Three cycles of two 100 ms phases hold the thread for about 600 ms plus drawing
            ' time. Each phase is put on screen by its own Refresh before the pause.
            For i = 1 To 3
                ' jj supplies x and ii supplies y, so a caller holding a row and a column must
                ' pass the row first. Swapping them flashes the cell reflected across the main
                ' diagonal.
                g.FillRectangle(brush8, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush2, TILE_STEP * jj + LEFT_MERGIN - 6, TILE_STEP * ii + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush3, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                Dim pen As Pen = New Pen(Color.FromArgb(221, 219, 219))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + 2, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                ' The pen variable is reassigned to the darker grey for the bottom edge, the same
                ' bevel colours draw_board uses for a white tile.
                pen = New Pen(Color.FromArgb(162, 162, 162))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 2, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1)
                Form1.PictureBox1.Refresh()

                System.Threading.Thread.Sleep(100)

                ' The blue phase draws over the same rectangles and lines, so no clearing step is
                ' needed between phases. The new colour's shadow, face, inner fill and bevel cover
                ' those of the old.
                g.FillRectangle(brush8, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush5, TILE_STEP * jj + LEFT_MERGIN - 6, TILE_STEP * ii + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush6, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                ' These blue pens match the ones draw_board uses for a blue tile, so in the white
                ' side's flash the blue phase looks like a stationary blue tile.
                pen = New Pen(Color.FromArgb(16, 36, 166))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + 2, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                pen = New Pen(Color.FromArgb(13, 29, 139))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 2, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1)
                Form1.PictureBox1.Refresh()
                System.Threading.Thread.Sleep(100)
            Next
        Else
            ' The blue side flashes four cycles, about 800 ms plus drawing time, and ends each
            ' cycle on the white phase.
            For i = 1 To 4
                g.FillRectangle(brush8, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush5, TILE_STEP * jj + LEFT_MERGIN - 6, TILE_STEP * ii + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush6, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                ' The blue bevel pens here are slightly different shades from those in draw_board
                ' and blinkAll, so while this flash runs the tile's edges differ slightly from a
                ' stationary blue tile.
                Dim pen As Pen = New Pen(Color.FromArgb(17, 37, 167))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + 2, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                pen = New Pen(Color.FromArgb(15, 31, 141))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 2, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1)
                Form1.PictureBox1.Refresh()

                System.Threading.Thread.Sleep(100)

                ' The white phase uses the same brushes and grey pens as a white tile in
                ' draw_board.
                g.FillRectangle(brush8, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush2, TILE_STEP * jj + LEFT_MERGIN - 6, TILE_STEP * ii + TOP_MERGIN - 6, TILE_SIZE, TILE_SIZE)
                g.FillRectangle(brush3, TILE_STEP * jj + LEFT_MERGIN, TILE_STEP * ii + TOP_MERGIN, TILE_SIZE - 6, TILE_SIZE - 6)
                pen = New Pen(Color.FromArgb(221, 219, 219))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1 - 1)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + 2, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 2 - 1)
                pen = New Pen(Color.FromArgb(162, 162, 162))
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 1 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE)
                g.DrawLine(pen, TILE_STEP * jj + LEFT_MERGIN - 6 + 2, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1, TILE_STEP * jj + LEFT_MERGIN - 6 + TILE_SIZE + 2 - 1, TILE_STEP * ii + TOP_MERGIN - 6 + TILE_SIZE + 1)
                Form1.PictureBox1.Refresh()

                System.Threading.Thread.Sleep(100)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one entry to the log window and to allLogData. allLogData gets str exactly as
    ''' passed, with no added newline and with any trailing ";" kept. Only the window shows the line
    ''' break.
    ''' </summary>
    Public Sub addLogData(ByVal str As String)
        ' allLogData is extended before the branches. In the empty-string branch str adds nothing,
        ' so the Right check there sees the log as it stood before this call.
        allLogData = allLogData & str
        ' Three inputs are told apart. An empty string asks for a blank line, a trailing ";" asks
        ' for text with no line break, and anything else is shown on its own line.
        If str = "" Then
            ' A blank line is shown only when allLogData does not already end in two CR LF pairs
            ' (4 characters). After disp_board, which records exactly that, an empty entry
            ' therefore adds nothing. Because the other branches do not record their line breaks,
            ' this check only sees newlines that were part of the logged text itself.
            If Right(allLogData, 4) <> vbNewLine & vbNewLine Then
                ' logData is overwritten on every call and holds only what the window receives
                ' this time; here that is a bare line break. For example, if allLogData ends in
                ' "move", its last four characters are not two line breaks, so the blank line is
                ' added.
                logData = str & vbNewLine
                ' The colour is set with the caret at the end before appending, so it applies to
                ' the text appended next. Swapping the two lines would colour the following entry
                ' instead.
                setCharacterColor()
                ' AppendText adds logData at the end of the box, and the colour set just before
                ' applies because the caret was left there by the previous entry.
                Form2.RichTextBox1.AppendText(logData)
                ' Moving the caret to the end and scrolling keeps the newest entry in view.
                Form2.RichTextBox1.SelectionStart = Form2.RichTextBox1.TextLength
                Form2.RichTextBox1.ScrollToCaret()
            End If
        ElseIf Right(str, 1) = ";" Then
            ' For str = "ab;", Len is 3 and Left keeps 2 characters, so the window gets "ab" with
            ' no line break. The next entry then continues on the same line.
            logData = Left(str, Len(str) - 1)
            setCharacterColor()
            Form2.RichTextBox1.AppendText(logData)
            Form2.RichTextBox1.SelectionStart = Form2.RichTextBox1.TextLength
            Form2.RichTextBox1.ScrollToCaret()
        Else
            ' All three branches make the same colour, append and scroll calls in the same order,
            ' so a change to how entries are coloured or scrolled must be made in each of them.
            logData = str & vbNewLine
            setCharacterColor()
            Form2.RichTextBox1.AppendText(logData)
            Form2.RichTextBox1.SelectionStart = Form2.RichTextBox1.TextLength
            Form2.RichTextBox1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Maps coloringNum to the log text colour. 3 has no case, so it and any other unlisted value
    ''' give white.
    ''' </summary>
    Public Sub setCharacterColor()
        ' coloringNum is read on each call, so the colour used is whatever the shared value holds
        ' when an entry is appended. Changing coloringNum alone recolours nothing already written.
        Select Case coloringNum
            Case 0
                Form2.RichTextBox1.SelectionColor = Color.Black
            Case 1
                Form2.RichTextBox1.SelectionColor = Color.Blue
            Case 2
                Form2.RichTextBox1.SelectionColor = Color.Red
            Case 4
                Form2.RichTextBox1.SelectionColor = Color.Green
            Case 5
                Form2.RichTextBox1.SelectionColor = Color.Cyan
            Case 6
                Form2.RichTextBox1.SelectionColor = Color.Yellow
            ' Case Else catches 3, any negative value and anything above 6.
            Case Else
                Form2.RichTextBox1.SelectionColor = Color.White
        End Select
    End Sub

    ''' <summary>
    ''' Writes the board stored at the given depth of bd into the log, one text row per board row.
    ''' Blue cells are written in blue and all others in white.
    ''' </summary>
    Public Sub disp_board(ByVal depth As Integer)
        ' The colour is reset to white before the opening line break, so a colour left by the
        ' previous addLogData entry does not carry into the board.
        Form2.RichTextBox1.SelectionColor = Color.White
        Form2.RichTextBox1.AppendText(vbNewLine)
        ' j runs over rows and i over columns, the same order draw_board uses, so the log shows
        ' the board the same way up as the screen.
        For j = 1 To BOARD_SIZE
            For i = 1 To BOARD_SIZE
                ' Only a value of 2 is coloured blue. Every other value prints in white, so any
                ' difference between those comes only from the text mark supplies.
                If bd(j, i, depth) = 2 Then
                    Form2.RichTextBox1.SelectionColor = Color.Blue
                Else
                    Form2.RichTextBox1.SelectionColor = Color.White
                End If
                ' mark is indexed by the cell value, so it needs an entry for every value bd can
                ' hold (0 to 2 as drawn here).
                Form2.RichTextBox1.AppendText(mark(bd(j, i, depth)))
            Next
            ' Each row ends with its own line break in the window. A board therefore adds one line
            ' break per row, plus the one before it and the one after it.
            Form2.RichTextBox1.AppendText(vbNewLine)
        Next
        ' Only the two line breaks go into allLogData, not the board text. That is what lets the
        ' next empty addLogData call skip its blank line.
        allLogData = allLogData + vbNewLine + vbNewLine

        ' The closing line break leaves a blank line after the board in the window. The caret is
        ' then moved to the end so that the next SelectionColor applies after the board.
        Form2.RichTextBox1.AppendText(vbNewLine)
        Form2.RichTextBox1.SelectionStart = Form2.RichTextBox1.TextLength
        Form2.RichTextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Shows the thinking-time bar of 16 segments. t = 0 hides the panel and greys all segments. t
    ''' from 1 to 16 fills the first t segments in blue and whitens the rest; for example, t = 4
    ''' gives four blue and twelve white. Values outside 0 to 16 change nothing.
    ''' </summary>
    Public Sub timeScale(ByVal t As Integer)
        ' Every case sets all sixteen segments, so a call never leaves a segment showing an
        ' earlier call's colour. Only values outside 0 to 16 keep the previous state, panel
        ' visibility included.
        Select Case t
            Case 0
                ' t = 0 hides the panel and greys every segment. Any later call with t from 1 to
                ' 16 shows the bar again, because each of those cases sets Visible itself.
                Form1.pnlTimeScal.Visible = False
                Form1.picX01.BackColor = Color.Gray
                Form1.picX02.BackColor = Color.Gray
                Form1.picX03.BackColor = Color.Gray
                Form1.picX04.BackColor = Color.Gray
                Form1.picX05.BackColor = Color.Gray
                Form1.picX06.BackColor = Color.Gray
                Form1.picX07.BackColor = Color.Gray
                Form1.picX08.BackColor = Color.Gray
                Form1.picX09.BackColor = Color.Gray
                Form1.picX10.BackColor = Color.Gray
                Form1.picX11.BackColor = Color.Gray
                Form1.picX12.BackColor = Color.Gray
                Form1.picX13.BackColor = Color.Gray
                Form1.picX14.BackColor = Color.Gray
                Form1.picX15.BackColor = Color.Gray
                Form1.picX16.BackColor = Color.Gray
            Case 1
                ' Every case from 1 to 16 sets Visible to True first, so any step can be the first
                ' one shown after a t = 0 call.
                Form1.pnlTimeScal.Visible = True
                ' The filled colour has the same RGB value as brush6, the inner fill of a blue
                ' tile, so the bar matches the blue pieces on the board.
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.White
                Form1.picX03.BackColor = Color.White
                Form1.picX04.BackColor = Color.White
                Form1.picX05.BackColor = Color.White
                Form1.picX06.BackColor = Color.White
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 2
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.White
                Form1.picX04.BackColor = Color.White
                Form1.picX05.BackColor = Color.White
                Form1.picX06.BackColor = Color.White
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 3
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.White
                Form1.picX05.BackColor = Color.White
                Form1.picX06.BackColor = Color.White
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 4
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.White
                Form1.picX06.BackColor = Color.White
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 5
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.White
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 6
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.White
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 7
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.White
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 8
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.White
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 9
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.White
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 10
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.White
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 11
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.White
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 12
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX13.BackColor = Color.White
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 13
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX13.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX14.BackColor = Color.White
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 14
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX13.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX14.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX15.BackColor = Color.White
                Form1.picX16.BackColor = Color.White
            Case 15
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX13.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX14.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX15.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX16.BackColor = Color.White
            ' Case 16 fills all sixteen segments and leaves no white. A t of 17 or more matches no
            ' case, so this full bar stays in place.
            Case 16
                Form1.pnlTimeScal.Visible = True
                Form1.picX01.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX02.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX03.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX04.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX05.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX06.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX07.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX08.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX09.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX10.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX11.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX12.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX13.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX14.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX15.BackColor = Color.FromArgb(17, 39, 176)
                Form1.picX16.BackColor = Color.FromArgb(17, 39, 176)
        End Select
    End Sub
End Module
