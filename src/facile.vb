''' <summary>
''' Easy-level round. Eight labels each show a drawn letter, and the player types them left to right
''' while Timer1 drains ProgressBar1. Every finished row deals a new row, refills the bar and
''' shortens the tick interval.
''' </summary>
Public Class facile
    ''' <summary>
    ''' Declared with upper bound 26, so the array holds indices 0 to 26. ALPHABET fills only 1 to
    ''' 26, and index 0 stays Nothing, which is why every draw asks Hasard for 1 to 26.
    ''' </summary>
    Dim LETTRES(26) As String
    ''' <summary>
    ''' Holds only the most recent draw. Each value is read on the next line and then overwritten,
    ''' so it carries no state between calls.
    ''' </summary>
    Dim lettreauhasard As Integer
    ''' <summary>
    ''' Position, 1 to 8, of the label the next correct key must clear. Only ALPHA sets it back to
    ''' 1. It never goes past 8, because clearing label 8 calls ALPHA instead of advancing.
    ''' </summary>
    Dim lettreactuel As Integer = 1
    ''' <summary>
    ''' The first row is dealt here, before the form is shown, so the designer's placeholder "W"
    ''' texts never appear.
    ''' </summary>
    Private Sub facile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting the timer before ALPHA is harmless: ticks run on this UI thread and cannot fire
        ' until Load returns. By then ALPHA has already cut the interval from the default 100 ms
        ' to 97 ms.
        Timer1.Start()
        ' Fills the letter table before ALPHA reads from it. ALPHA calls ALPHABET again at its own
        ' start, and each call writes the same 26 strings to the same indices, so the table holds
        ' A to Z at indices 1 to 26 whichever call ran last.
        ALPHABET()
        ' Besides dealing the letters, this first call fills the bar and takes the first 3 ms off
        ' the interval. The first tick the player sees therefore already runs on the shortened
        ' interval. lettreactuel is already 1 from its initializer, so the reset inside ALPHA
        ' changes nothing on this call.
        ALPHA()
    End Sub

    ''' <summary>
    ''' Deals a fresh row. Called once from Load and again each time label 8 is cleared, and every
    ''' call counts as one row for the speed-up at the end.
    ''' </summary>
    Sub ALPHA()
        ' Refills the bar to the designer's Maximum, 1000.
        ProgressBar1.Value = ProgressBar1.Maximum
        ' Runs before any LETTRES read below, so ALPHA does not depend on its caller having filled
        ' the table first. Each call rewrites identical values, so refilling the table once per
        ' row never changes a letter already drawn or shown.
        ALPHABET()
        ' Reset before the next key is handled, so it is matched against Label1 of the new row.
        lettreactuel = 1
        ' Each label draws independently, so a row can repeat a letter, including in neighbouring
        ' labels (see the cascade in KeyDown). Hasard(1, 26) must stay within 1 to 26: 27 or more
        ' throws IndexOutOfRangeException, and 0 reads the slot ALPHABET never fills.
        lettreauhasard = Hasard(1, 26)
        ' Label1 to Label8 sit left to right, 55 px apart, starting at x = 256. This is the order
        ' in which KeyDown expects them to be typed.
        Label1.Text = LETTRES(lettreauhasard)
        ' Each label gets a draw followed by a read. The read must stay directly after its own
        ' draw. If a read came first, the label would take the index left over from the previous
        ' label's draw, and every pair of neighbours would show the same letter.
        lettreauhasard = Hasard(1, 26)
        ' Label2's text is what the position 2 block in KeyDown compares against. That block is
        ' also the one reached in the same key event right after Label1 is cleared.
        Label2.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        ' Label3 shows the same letter as Label2 exactly when both draws return the same index. A
        ' press of that letter while at position 2 then clears both labels in one event.
        Label3.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        ' Setting Text on a label that KeyDown hid leaves it hidden, because Text and Visible are
        ' separate properties. That is why the separate block of Visible lines below is needed
        ' after the letters are set.
        Label4.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        ' Label5 to Label8 are filled the same way, and nothing here stops all eight draws from
        ' returning one index. If the row is eight Q labels, one press of Q clears Label1 to
        ' Label7 through the cascade, then the last block hides Label8 and deals the next row.
        Label5.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label6.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label7.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        ' Label8's text is compared by the last block in KeyDown. That block is the only one that
        ' calls ALPHA instead of moving the position forward.
        Label8.Text = LETTRES(lettreauhasard)
        ' KeyDown only ever hides labels, so this is the one place the previous row's cleared
        ' labels are shown again.
        Label1.Visible = True
        ' ALPHA runs to its end without returning to the message loop, so the new letters and the
        ' restored labels are painted together afterwards. The order of these eight lines is
        ' therefore not visible to the player.
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        ' After these lines every label is visible and lettreactuel is 1. That is the state the
        ' first block of KeyDown expects at the start of a row.
        Label8.Visible = True
        ' Every row shortens the tick by 3 ms. From the 100 ms default, the first call (from Load)
        ' gives 97, then 94, 91 and so on. After r rows the interval is 97 - 3r. Since 100 is 1
        ' plus 33 times 3, the sequence lands exactly on 1 after 32 rows and stops there. So
        ' Interval is never set to 0 or below, which Timer rejects with an exception. A different
        ' start value or step could skip past 1.
        If Timer1.Interval > 1 Then Timer1.Interval = Timer1.Interval - 3
    End Sub


    ''' <summary>
    ''' Fills LETTRES(1) to LETTRES(26) with "A" to "Z" in order. Each string must equal the name of
    ''' the Keys member tested for it in KeyDown, because a label is cleared only when its text and
    ''' the key code agree.
    ''' </summary>
    Sub ALPHABET()
        ' Index 1 is the lowest slot filled. A draw of 3 reads LETTRES(3), so the label shows C,
        ' and in KeyDown only the C test with Keys.C can clear it.
        LETTRES(1) = "A"
        LETTRES(2) = "B"
        LETTRES(3) = "C"
        LETTRES(4) = "D"
        LETTRES(5) = "E"
        LETTRES(6) = "F"
        LETTRES(7) = "G"
        LETTRES(8) = "H"
        ' The letters run in alphabet order, so a slot's index equals the letter's place in the
        ' alphabet: index 9 holds I, the ninth letter, and index 15 holds O.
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
        ' Index 26 is both the last letter and the array's declared upper bound. The table
        ' therefore has no slot past Z that a draw could read.
        LETTRES(26) = "Z"
    End Sub


    ''' <summary>
    ''' Key handling is attached to Button1, not to the form, and KeyPreview is not set, so keys
    ''' arrive only while the X button holds focus. It is the only control on this form that takes
    ''' focus; the labels and the progress bar do not. KeyCode is the virtual key, so Shift and Caps
    ''' Lock make no difference. Space or Enter on the focused button also raise its Click, which
    ''' leaves the round.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        ' The eight position blocks are separate If statements, not ElseIf, and they run top to
        ' bottom within one key event. When a block advances lettreactuel, the next block tests
        ' the same key at once. So if Label2 holds the same letter as Label1, one press clears
        ' both, and a run of equal neighbouring letters goes in a single press. Reordering the
        ' blocks or chaining them with ElseIf would change this.
        If lettreactuel = 1 Then
            ' Within one position the 26 letter tests are also independent Ifs, but at most one
            ' can match: the label text selects one letter, and the key must be that same letter.
            ' A wrong key, or any non-letter key, changes nothing and carries no penalty beyond
            ' the time already draining.
            If Label1.Text = "A" Then
                ' Each Select Case has a single Case. For any key code other than the one named,
                ' the Select does nothing, so the label stays shown and lettreactuel keeps its
                ' value for the next event.
                Select Case e.KeyCode
                    Case Keys.A
                        Label1.Visible = False
                        ' Advancing here is what lets the label 2 block below run within this same
                        ' key event, with the same e.KeyCode.
                        lettreactuel = 2
                End Select
            End If

            ' Each of the 26 tests at a position pairs one label text with the Keys member of the
            ' same name. A changed string in ALPHABET would need the matching change here, or that
            ' letter could never be cleared at this position.
            If Label1.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label1.Visible = False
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

            ' Keys.D is the letter key. The top-row digit keys are the separate members Keys.D0 to
            ' Keys.D9, so pressing a digit never satisfies this test.
            If Label1.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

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


            ' Holding a key down raises KeyDown repeatedly, and each repeat is handled here as a
            ' new press. Holding H clears an H at the current position and then does nothing at a
            ' following label that shows another letter.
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

            ' Z is the last test at position 1. If Label1 was cleared by this key, control falls
            ' straight into the position 2 block with lettreactuel now 2. If it was not, that
            ' block and every later one are skipped, because each checks for its own exact
            ' position.
            If Label1.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

        End If
        'c'est le label 2 en action
        If lettreactuel = 2 Then
            ' This block runs whenever lettreactuel is 2 at this point. That happens either
            ' because Label1 was cleared in an earlier key event, or because it was cleared a
            ' moment ago in this same event by the block above.
            If Label2.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label2.Visible = False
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

            ' Worked cascade: Label1 shows E, Label2 shows E, Label3 shows K, and the position is
            ' 1. Pressing E hides Label1 and sets the position to 2. This test then hides Label2
            ' and sets 3. The position 3 block compares K against Keys.E, finds no match and
            ' stops, leaving Label3 for the next press.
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

            ' After the Z test, lettreactuel is 3 if Label2 was cleared in this event; otherwise
            ' it stays 2. A single key event can therefore clear several labels at most in
            ' unbroken order from the current position, never skipping one.
            If Label2.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label2.Visible = False
                        lettreactuel = 3
                End Select
            End If
        End If

        'c'est le label 3 en action
        If lettreactuel = 3 Then
            ' The position 3 block mirrors position 2, using Label3 and a step to 4. A key reaches
            ' this block in the same event that cleared Label2 only when Label2 was cleared by
            ' that very key.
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

        'c'est le label 4 en action
        If lettreactuel = 4 Then
            ' In the position 4 block, a wrong key, such as S when Label4 shows T, leaves the
            ' position and Label4 as they were. The bar keeps dropping on each tick, so wrong keys
            ' cost only the time they take.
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

        'c'est le label 5 en action
        If lettreactuel = 5 Then
            ' By position 5 the player has cleared half the row. Nothing in this code scores or
            ' counts single letters; the only reward for progress is the refill when ALPHA deals a
            ' new row.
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

            ' Keys.F is the letter key only. The function keys are the separate members Keys.F1
            ' and up, so pressing one of them never clears an F.
            If Label5.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label5.Visible = False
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


        'c'est le label 6 en action
        If lettreactuel = 6 Then
            ' In the position 6 block, the value set on a match must be exactly 7. Each block runs
            ' only for its own position, and only the next block checks for the value just set, so
            ' any other number would break the chain from here on.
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

        'c'est le label 7 en action
        If lettreactuel = 7 Then
            ' Position 7 is the last one that advances instead of dealing a row. Its step to 8
            ' hands this same key to the label 8 block below, which can then finish the row within
            ' this event.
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

            ' If Label7 matched, lettreactuel is now 8 and the final block gets this same key
            ' code. Otherwise position 7 waits for a later press.
            If Label7.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label7.Visible = False
                        lettreactuel = 8
                End Select
            End If
        End If

        'c'est le label 8 en action
        If lettreactuel = 8 Then
            ' Clearing label 8 deals the next row instead of advancing to a ninth position. No
            ' position block follows this one, so the cascade cannot carry the same key into the
            ' new row's Label1.
            If Label8.Text = "A" Then
                ' The label 8 tests use the same single-Case Select as every other position. They
                ' differ only in what a match does.
                Select Case e.KeyCode
                    Case Keys.A
                        ' ALPHA, which runs next, sets all eight labels visible again in this same
                        ' event. The player therefore sees Label8 change to its new letter rather
                        ' than disappear.
                        Label8.Visible = False
                        ' ALPHA replaces Label8.Text while the remaining letter tests in this
                        ' block still run. They cannot match, because each tests a later letter
                        ' than the key just handled.
                        ALPHA()
                End Select
            End If

            ' Finishing a row through this block is the only way ProgressBar1 goes back up;
            ' Timer1_Tick only lowers it. Ticks run on the same UI thread as this handler, so no
            ' tick can fall between the last correct key and the refill.
            If Label8.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label8.Visible = False
                        ' Each finished row also shortens the interval. The first row the player
                        ' finishes takes it from 97 to 94 ms, so each full bar drains faster than
                        ' the one before it.
                        ALPHA()
                End Select
            End If

            If Label8.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If


            If Label8.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If


            If Label8.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label8.Visible = False
                        ALPHA()
                End Select
            End If

            If Label8.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label8.Visible = False
                        ' ALPHA returns with lettreactuel back at 1, and the event then ends. The
                        ' new row's Label1 is matched only from the next key event on.
                        ALPHA()
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Also reached by Space or Enter while the button has focus, since the typing keys are read
    ''' from this same button.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1 is shown before this window closes, the same pair of calls Timer1_Tick makes when
        ' time runs out. Both ways out of the round end on Form1.
        Form1.Show()
        ' The round's progress lives only in this instance's fields and controls: the position,
        ' the drawn letters and the shortened interval. None of it is written anywhere else by
        ' this code, so none of it is kept once the window closes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drains the bar by a step that grows as the interval shrinks. Later rows therefore lose time
    ''' both from more frequent ticks and from bigger steps.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Timer1.Interval > 0 Then
            ' Steps by interval band: above 70 ms, 7 per tick; 51 to 70, 9; 31 to 50, 13; 1 to 30,
            ' 16. A full bar must lose 980 units to reach the threshold below. At 97 ms that takes
            ' 140 ticks, about 13.6 s; at 70 ms, 109 ticks, about 7.6 s; at 49 ms, 76 ticks, about
            ' 3.7 s; at 28 ms, 62 ticks, about 1.7 s. These are nominal figures; the Windows Forms
            ' timer's coarse resolution makes the short intervals run slower.
            If Timer1.Interval > 70 Then ProgressBar1.Value = ProgressBar1.Value - 7
            ' The bands do not overlap, so exactly one step applies on each tick. At 61 ms,
            ' reached after 12 rows, only this line matches and the bar drops by 9. VB's And
            ' evaluates both comparisons, which has no effect here because neither has side
            ' effects.
            If Timer1.Interval <= 70 And Timer1.Interval > 50 Then ProgressBar1.Value = ProgressBar1.Value - 9
            ' Intervals follow 97 - 3r, so this band starts at 49 ms after 16 rows and ends at 31
            ' ms after 22 rows. The value 50 is never produced, so the switch from a step of 9 to
            ' 13 happens between 52 ms and 49 ms.
            If Timer1.Interval <= 50 And Timer1.Interval > 30 Then ProgressBar1.Value = ProgressBar1.Value - 13
            ' This band covers 28 ms, reached after 23 rows, down to the floor of 1 ms. From 28 ms
            ' on, every row keeps the same step of 16, and only the shorter interval makes the bar
            ' fall faster.
            If Timer1.Interval <= 30 And Timer1.Interval > 0 Then ProgressBar1.Value = ProgressBar1.Value - 16
            If Timer1.Interval <= 0 Then Timer1.Interval = 1
            ' The 20 floor keeps Value from going negative. The check runs after every step, so
            ' before a step Value is at least 21, and the largest step, 16, leaves at least 5.
            ' ProgressBar throws if Value is set below Minimum (0), so if the steps change, this
            ' threshold must stay at least the largest step minus one (15 today).
            If ProgressBar1.Value <= 20 Then
                ' Stopped first because MsgBox below runs a modal message loop that keeps
                ' dispatching timer messages. Without Stop, further ticks could run the end of
                ' round again.
                Timer1.Stop()
                ' The timer has already stopped here, so nothing else in this form runs by itself
                ' once the round is lost. The remaining lines run to completion within this one
                ' tick.
                Form1.Show()
                ' Close does not end this method. Execution goes on to the MsgBox below, still
                ' inside the Tick handler of the window being closed.
                Me.Close()
                ' Shown after this window has closed and Form1 is visible, so the message appears
                ' over the main screen. The call blocks until the player dismisses it.
                MsgBox("Perdu !")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the position counter in a message box without changing it. It reads the same field
    ''' that KeyDown moves forward and ALPHA resets.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        ' MsgBox takes an Object prompt, so the Integer position is shown as its text, a value
        ' from 1 to 8.
        MsgBox(lettreactuel)
    End Sub

End Class
