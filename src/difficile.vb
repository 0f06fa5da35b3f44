''' <summary>
''' Timed typing round: the letters in Label1..Label8 must be typed left to right before
''' ProgressBar1 (0..1000) drains. Each cleared row deals a new one and shortens Timer1.Interval,
''' which makes ticks more frequent and raises the drain per tick.
''' </summary>
Public Class difficile
    ''' <summary>
    ''' LETTRES(26) declares indexes 0..26. Letters occupy 1..26 and slot 0 is never filled, so
    ''' every index used to read the table must lie in 1..26.
    ''' </summary>
    Dim LETTRES(26) As String
    ''' <summary>
    ''' Holds each index drawn in ALPHA only until it is used to read LETTRES; just its latest value
    ''' matters.
    ''' </summary>
    Dim lettreauhasard As Integer
    ''' <summary>
    ''' This is the position (1..8) of the label the player must type next. Only the block matching
    ''' this value reacts to a key. ALPHA sets it back to 1 at the start of every row, including the
    ''' first one at Load.
    ''' </summary>
    Dim lettreactuel As Integer = 1

    ''' <summary>
    ''' Timer1.Interval is not set in the designer, so it starts at the Windows Forms default of 100
    ''' ms. ALPHA then lowers it to 97 before play begins. The designer's "W" placeholder text in
    ''' every label is replaced here, before any key can arrive.
    ''' </summary>
    Private Sub difficile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting Timer1 before the first row is dealt does no harm. Its ticks are handled on the
        ' UI thread only after Load returns, so the first tick already finds the bar at 1000 and
        ' Interval at 97, and never drains a bar that still shows placeholder letters.
        Timer1.Start()
        ' Fills LETTRES so that index k holds the k-th capital letter before anything reads it.
        ' ALPHA makes the same call again, and since each call writes the same strings to the same
        ' slots, the repeat leaves the table unchanged.
        ALPHABET()
        ' This is the first of the ALPHA calls counted in the interval comment. It deals row one,
        ' sets lettreactuel to 1 and takes Interval from 100 to 97, all before the player can
        ' press a key.
        ALPHA()
    End Sub

    ''' <summary>
    ''' Deals a new row. The order is: refill the bar, reset the position, draw letters, show
    ''' labels, then speed up. lettreactuel is reset before the labels reappear, so the next key is
    ''' always checked against Label1.
    ''' </summary>
    Sub ALPHA()
        ' Refills the bar to ProgressBar1.Maximum, 1000 as set in the designer.
        ProgressBar1.Value = ProgressBar1.Maximum
        ' LETTRES must be full before the eight draws below index it. An unfilled slot would give
        ' a label no letter that any of KeyDown's tests can match, so that row could never be
        ' finished and the bar would run out.
        ALPHABET()

        ' When KeyDown calls ALPHA, lettreactuel is 8 at this point. Putting it back to 1 sends
        ' the next key press to the position-1 block rather than to the position-8 block with a
        ' freshly dealt Label8.
        lettreactuel = 1

        ' Each label gets its own draw, so repeated letters within a row are not excluded. Repeats
        ' adjacent in the row are what let one key press clear several labels in KeyDown. The
        ' value returned here indexes LETTRES directly and must stay within 1..26.
        lettreauhasard = Hasard(1, 26)
        ' Worked example: an index of 5 reads LETTRES(5) = "E", so Label1 shows "E" and only a
        ' press whose KeyCode is Keys.E can clear it.
        Label1.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' Label2 gets a fresh draw that ignores Label1's letter, so a pair such as "E", "E" can be
        ' dealt. That pair is the case in which one E press hides both labels.
        Label2.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' Each draw overwrites lettreauhasard, so once Label3 is set, the index used for Label2 is
        ' gone. Nothing reads the field between draws except the LETTRES lookup on the next line.
        Label3.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' The text assigned is a one-character string taken straight from LETTRES. That is exactly
        ' the form KeyDown's position-4 tests compare against "A".."Z".
        Label4.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' Label5 may still be hidden from the row just finished. Its new text is set while it is
        ' hidden and is revealed by the Visible assignments further down, together with the other
        ' seven.
        Label5.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' Label6's draw is independent of Label5's, just like the others. The chance that two
        ' neighbours match is the same at every pair of positions.
        Label6.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' If Label7 and Label8 draw the same letter, a single press at position 7 clears both and
        ' deals the next row at once. This works because KeyDown's position-8 block runs right
        ' after position 7's in the same call.
        Label7.Text = LETTRES(lettreauhasard)

        lettreauhasard = Hasard(1, 26)
        ' After this last draw, all eight texts belong to the new row, and none of the labels has
        ' been shown yet.
        Label8.Text = LETTRES(lettreauhasard)

        ' Showing all eight again undoes the hiding from the previous row, including Label8, which
        ' KeyDown hides just before calling ALPHA.
        Label1.Visible = True
        ' Labels 1 to 7 were hidden one at a time as the player advanced. All of them become
        ' visible again in this one call, so the whole new row appears together rather than label
        ' by label.
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        ' The guard keeps Interval above zero, which a Windows Forms Timer requires. Stepping by 3
        ' from 100 gives 97, 94, …, 4, 1. It reaches 1 on the 33rd call to ALPHA (the first one
        ' runs at Load), and after that the guard leaves it unchanged.
        If Timer1.Interval > 1 Then
            ' Example: the 10th call to ALPHA sets 70, the first value in Timer1_Tick's
            ' 17-per-tick band. Since 1000 − 17 × 58 = 14, that row lasts 58 ticks, about 4.1 s.
            Timer1.Interval = Timer1.Interval - 3
        End If
    End Sub

    ''' <summary>
    ''' Maps index to letter, 1 → "A" through 26 → "Z". KeyDown compares label text against these
    ''' exact single uppercase strings, so changing the text stored here means changing those
    ''' comparisons as well.
    ''' </summary>
    Sub ALPHABET()
        ' Index 1 maps to "A" so that a drawn index k lands on the k-th letter. Slot 0 is given no
        ' string.
        LETTRES(1) = "A"
        LETTRES(2) = "B"
        LETTRES(3) = "C"
        LETTRES(4) = "D"
        LETTRES(5) = "E"
        LETTRES(6) = "F"
        LETTRES(7) = "G"
        LETTRES(8) = "H"
        LETTRES(9) = "I"
        LETTRES(10) = "J"
        LETTRES(11) = "K"
        LETTRES(12) = "L"
        LETTRES(13) = "M"
        LETTRES(14) = "N"
        LETTRES(15) = "O"
        LETTRES(16) = "P"
        LETTRES(17) = "Q"
        LETTRES(18) = "R"
        LETTRES(19) = "S"
        LETTRES(20) = "T"
        LETTRES(21) = "U"
        LETTRES(13) = "M"
        LETTRES(22) = "V"
        LETTRES(23) = "W"
        LETTRES(24) = "X"
        LETTRES(25) = "Y"
        ' 26 is both the array's upper bound from LETTRES(26) and the slot of "Z", the last string
        ' KeyDown tests. An index of 27 would raise IndexOutOfRangeException when ALPHA reads the
        ' table.
        LETTRES(26) = "Z"
    End Sub

    ''' <summary>
    ''' Key presses arrive here because Button1 is the only control on the form that can take focus;
    ''' labels and progress bars are not selectable. As a side effect, Space or Enter, which click a
    ''' focused button, run Button1_Click and leave the game. A wrong key changes nothing: no label
    ''' hides, lettreactuel stays put and the bar loses no time. Matching uses KeyCode, which
    ''' ignores Shift and Caps Lock, so lower and upper case count alike.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown

        ' The eight position blocks below run one after another with no early exit, and each reads
        ' lettreactuel after the block before it may have raised it. One key press can therefore
        ' clear several letters in a row. For example, with Label1 = "E" and Label2 = "E", a
        ' single E hides both and leaves lettreactuel at 3. Chaining the blocks with ElseIf or
        ' reordering them would change this. Within one position only one of the 26 tests can be
        ' true, since the label holds a single letter.
        If lettreactuel = 1 Then
            ' Each test pairs a letter string with the key code of the same letter. A label text
            ' outside "A".."Z" would match no test and could never be cleared.
            If Label1.Text = "A" Then
                ' This Select Case has a single Case and no Case Else. Any other key code,
                ' including Shift pressed on its own (KeyCode ShiftKey), leaves the test without
                ' touching Label1 or lettreactuel.
                Select Case e.KeyCode
                    Case Keys.A
                        ' Hiding is the only on-screen sign of progress. Label1.Text still reads
                        ' "A" afterwards, but once lettreactuel is no longer 1, no test reads it
                        ' again until ALPHA replaces it.
                        Label1.Visible = False
                        ' Setting 2 here, inside the same handler, is what lets the position-2
                        ' block below test this very key against Label2 before the handler
                        ' returns.
                        lettreactuel = 2
                End Select
            End If

            ' Holding a key down makes Windows repeat KeyDown. Holding B therefore clears one more
            ' label per repeat as long as the next one is also B, and stops at the first different
            ' letter.
            If Label1.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label1.Visible = False
                        ' Like every position-1 match, this sets 2 exactly once per row. Nothing
                        ' in KeyDown moves lettreactuel backwards; only ALPHA does, by resetting
                        ' it to 1.
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            ' Example: Label1 = "E" but the player presses R. This test's Select sees Keys.R, no
            ' Case matches, and lettreactuel stays 1, so the position-2 block below is skipped as
            ' well.
            If Label1.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            ' The comparison is on the whole Text string, so it matches only when the label holds
            ' exactly "K". ALPHA guarantees that, since every label is set from one LETTRES slot.
            If Label1.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            ' The designer's placeholder is also "W", but Load deals a row before any key can
            ' arrive. This test therefore only ever sees a W dealt by ALPHA.
            If Label1.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            If Label1.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            ' Z is the last of the 26 tests. Whatever they did, control now reaches the position-2
            ' check, which reads lettreactuel as these tests left it.
            If Label1.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If
        End If

        ' Position 2 is reached only once Label1 is cleared, possibly earlier in this same key
        ' press. A match hides Label2 and moves to position 3.
        If lettreactuel = 2 Then
            ' Label2's tests run in the same handler call as Label1's. With Label1 = "K" and
            ' Label2 = "K", one K press passes through both. With Label2 = "L", the same press
            ' stops here with lettreactuel at 2.
            If Label2.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label2.Visible = False
                        ' Moving to 3 inside the matched case follows the same pattern as position
                        ' 1. The next block is entered in this same call only if this assignment
                        ' happened.
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label2.Visible = False
                        ' The press that cleared Label1 may be the same one reaching this line.
                        ' That is the cascade the earlier comment describes, now extended to
                        ' Label2.
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If

            If Label2.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If
        End If

        ' Position 3, entered after Label2 clears. A match moves to position 4.
        If lettreactuel = 3 Then
            ' Example for position 3: in a row starting "A", "B", "C", "C", after A and B a single
            ' C press hides Label3 and then Label4 in the next block, leaving lettreactuel at 5.
            If Label3.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label3.Visible = False
                        ' The value 4 set here is what the position-4 test just below reads.
                        ' Changing the number a match writes would break the chain between
                        ' adjacent blocks.
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If

            If Label3.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label3.Visible = False
                        lettreactuel = 4
                End Select
            End If
        End If

        ' Position 4, entered after Label3 clears. A match moves to position 5.
        If lettreactuel = 4 Then
            ' By the time this block runs, Labels 1 to 3 are hidden for this row and stay hidden
            ' until ALPHA shows them again. A wrong key here changes nothing, while the bar keeps
            ' draining between presses.
            If Label4.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If

            If Label4.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label4.Visible = False
                        lettreactuel = 5
                End Select
            End If
        End If

        ' Position 5, entered after Label4 clears. A match moves to position 6.
        If lettreactuel = 5 Then
            ' Position 5 is halfway through the row. By now four labels are hidden, and only this
            ' block can move the row forward until Label5's letter is pressed.
            If Label5.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label5.Visible = False
                        ' lettreactuel reaches 6 only through this block, so Labels 1 to 5 are
                        ' always hidden when position 6 begins.
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If

            If Label5.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label5.Visible = False
                        lettreactuel = 6
                End Select
            End If
        End If

        ' Position 6, entered after Label5 clears. A match moves to position 7.
        If lettreactuel = 6 Then
            ' Position 6 works like the others. A key press that reaches here must have matched
            ' Label5 in this call or in an earlier one, since lettreactuel only reaches 6 through
            ' the block above.
            If Label6.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label6.Visible = False
                        ' The Visible flag is set before lettreactuel moves on. Within this single
                        ' handler call both happen before any repaint, so the player never sees
                        ' one without the other.
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If

            If Label6.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label6.Visible = False
                        lettreactuel = 7
                End Select
            End If
        End If

        ' Position 7, entered after Label6 clears. A match moves to the last position, 8.
        If lettreactuel = 7 Then
            ' Worked example: Label7 = "Q" and Label8 = "Q". One Q press hides Label7 and sets 8.
            ' The position-8 block below then hides Label8 and calls ALPHA, so the row ends on
            ' that press.
            If Label7.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "H" Then
                ' Clearing Label7 leaves only Label8 visible. The next correct press both finishes
                ' this row and deals the next.
                Select Case e.KeyCode
                    Case Keys.H
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If

            If Label7.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label7.Visible = False
                        ' In the extreme case where all eight labels show the same letter, one
                        ' press of it cascades through all eight blocks in this call and deals a
                        ' new row. Each block sets the value that the next one tests.
                        lettreactuel = 8
                End Select
            End If
        End If

        ' Position 8 is the last letter of the row. A match here starts a new row at once through
        ' ALPHA, which refills the bar, deals eight new letters, shows every label again, resets
        ' lettreactuel to 1 and shortens the timer by 3 ms. No block follows this one, so the same
        ' key press cannot also clear the new Label1.
        If lettreactuel = 8 Then
            ' Unlike the seven blocks above, a match here does not advance lettreactuel; ALPHA
            ' resets it to 1. Because ALPHA refills the bar, finishing a row is the only way the
            ' bar is topped up during play.
            If Label8.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        ' Label8 is hidden only briefly. ALPHA, called next, sets Label8.Visible
                        ' back to True and gives Label8 a new letter before this handler returns.
                        Label8.Visible = False
                        ' ALPHA runs inside the key handler on the UI thread, and Timer1 is a
                        ' Windows Forms timer whose ticks also run on that thread. The refill here
                        ' therefore cannot interleave with a tick.
                        Call ALPHA()
                End Select
            End If

            ' The remaining Label8 tests still run after ALPHA has dealt a new Label8, because the
            ' enclosing If is not re-evaluated. Each of them pairs a different letter with its own
            ' key code, so none can match the key just used.
            If Label8.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label8.Visible = False
                        ' This is the same finish as every other letter at position 8: the hide,
                        ' then ALPHA dealing the next row with an interval 3 ms shorter while
                        ' Interval is above 1.
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If

            If Label8.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label8.Visible = False
                        Call ALPHA()
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns to the menu. Timer1 was created inside the form's components container, so it is
    ''' disposed together with the form when Close disposes it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1 is reached through its Visual Basic default instance rather than a new object
        ' created here.
        Form1.Show()
        ' Unlike the loss path in Timer1_Tick, Timer1 is not stopped explicitly here. Stopping is
        ' left to the disposal that Close performs.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drains the bar once per tick, and the step grows as Timer1.Interval shrinks. Later rows
    ''' therefore lose time both from more frequent ticks and from bigger steps. Since the interval
    ''' moves in steps of 3 from 97, the values seen in each band are 97..73 (step 15), 70..52 (step
    ''' 17), 49..31 (step 19) and 28..1 (step 22). Worked numbers: at 97 ms, 1000 − 15 × 66 = 10, so
    ''' the first row lasts 66 ticks, about 6.4 s. At 28 ms, 22 per tick needs 45 ticks, about 1.3
    ''' s.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Every interval ALPHA can leave is 1 or more, and Load's call to ALPHA comes before the
        ' first tick. This test therefore holds on each tick, and the 100 ms default never reaches
        ' the band tests.
        If Timer1.Interval > 0 Then
            ' Example at 97 ms: the bar reads 1000, 985, 970 and so on, falling 15 per tick until
            ' the loss check below catches it.
            If Timer1.Interval > 70 Then
                ProgressBar1.Value = ProgressBar1.Value - 15
            End If
            ' The four range tests do not overlap and together cover every interval above 0, so
            ' exactly one subtraction happens per tick. And evaluates both sides, which costs only
            ' two property reads here.
            If Timer1.Interval <= 70 And Timer1.Interval > 50 Then
                ProgressBar1.Value = ProgressBar1.Value - 17
            End If
            ' Example at 49 ms, the 17th row: 1000 − 19 × 51 = 31 still survives the check, while
            ' 1000 − 19 × 52 = 12 does not. That row lasts 52 ticks, about 2.5 s.
            If Timer1.Interval <= 50 And Timer1.Interval > 30 Then
                ProgressBar1.Value = ProgressBar1.Value - 19
            End If
            ' The step stays fixed within a row, because only ALPHA changes Interval and it
            ' refills the bar at the same time. The lowest values the bar reaches before the loss
            ' check are therefore 10, 14, 12 and 10 for the four bands, all above 0.
            If Timer1.Interval <= 30 And Timer1.Interval > 0 Then
                ' At 1 ms the same 45 ticks of 22 apply. From the 33rd row on, the row's length
                ' depends only on how often the timer actually fires.
                ProgressBar1.Value = ProgressBar1.Value - 22
            End If
            If Timer1.Interval <= 0 Then
                Timer1.Interval = 1
            End If
            ' The check comes after this tick's subtraction, so 20 is compared with the drained
            ' value. At step 15 the bar shows 25 after tick 65 and 10 after tick 66, so the loss
            ' comes on tick 66.
            If ProgressBar1.Value <= 20 Then
                ' The timer is stopped before anything else so that no later tick can run this
                ' loss branch again while the menu and the message box are up. The message box
                ' runs its own message loop.
                Timer1.Stop()
                ' The menu is shown before this form closes, and the handler goes on running after
                ' Close returns.
                Form1.Show()
                ' After Close, the handler only shows a message box and reads no control of this
                ' form.
                Me.Close()
                ' This message comes after Close, so "Perdu !" appears with the game window
                ' already gone.
                MsgBox("Perdu !")
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        ' lettreactuel is always between 1 and 8 while a row is in play, so this shows one of
        ' those values as text.
        MsgBox(lettreactuel)
    End Sub
End Class
