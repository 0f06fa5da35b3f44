''' <summary>
''' A letter-typing game: each round shows eight random letters in Label1 to Label8, and the player
''' must press them in order before Timer1 drains ProgressBar1. Load fills LETTRES through ALPHABET
''' and starts round 1 through ALPHA. The Button1 KeyDown handler compares each key with the label
''' numbered by lettreactuel, hides that label on a match and, on the eighth, calls ALPHA for the
''' next round. ALPHA refills the bar and shortens the interval by 3 ms, while Timer1_Tick lowers
''' the bar by a step that grows as the interval shrinks. When the bar falls to 20 or below, the
''' timer stops, Form1 is shown, this form closes and a loss message appears. The X button also goes
''' back to Form1.
''' </summary>
Public Class impossible


    ''' <summary>
    ''' Declared with upper bound 26, so the array has slots 0 to 26. ALPHABET fills only 1 to 26,
    ''' and slot 0 stays Nothing.
    ''' </summary>
    Dim LETTRES(26) As String
    ''' <summary>
    ''' Holds one draw at a time. It is overwritten for each of the eight labels, and only the label
    ''' text keeps the result.
    ''' </summary>
    Dim lettreauhasard As Integer
    ''' <summary>
    ''' The label (1 to 8) whose letter is expected next. Only ALPHA resets it and only the KeyDown
    ''' handler moves it forward.
    ''' </summary>
    Dim lettreactuel As Integer = 1


    ''' <summary>
    ''' Starting Timer1 before the labels are filled does no harm. Tick is raised through the UI
    ''' message loop, which cannot run it until this handler returns. Timer1 has no Interval in the
    ''' designer, so it starts at the Windows Forms default of 100 ms, and ALPHA cuts that to 97
    ''' before the first tick. Load runs before the form is first shown, so the designer's
    ''' placeholder "W" labels are replaced before anyone sees them.
    ''' </summary>
    Private Sub impossible_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Start only enables the timer. It does not touch ProgressBar1, and ALPHA sets the bar to
        ' 1000 before any tick can run, so the first tick already sees a full bar.
        Timer1.Start()
        ' ALPHA fills the table again before its own first draw, so the round would still find
        ' every slot from 1 to 26 filled if this call were missing. Keeping it means LETTRES is
        ' complete as soon as Load has run.
        ALPHABET()
        ' After this call, lettreactuel is 1 and all eight labels are visible with new letters.
        ' That is the state the KeyDown handler expects at the start of every round.
        ALPHA()

    End Sub

    ''' <summary>
    ''' Starts a round. It runs once from Load and again every time label 8 is matched, so every
    ''' call also shortens the timer interval by 3 ms.
    ''' </summary>
    Sub ALPHA()
        ' The bar is set back to its Maximum of 1000 at the start of every round. Together with
        ' one step per round, this gives the end values listed in Timer1_Tick.
        ProgressBar1.Value = ProgressBar1.Maximum

        ' This runs before the draws below, so every index from 1 to 26 that Hasard returns maps
        ' to a slot that already holds a letter.
        ALPHABET()
        ' When ALPHA is called from a Label8 match, lettreactuel is 8 on entry. If it stayed at 8,
        ' the next press would be compared with the new round's Label8 instead of Label1.
        lettreactuel = 1
        ' Hasard must return an index from 1 to 26. Slot 0 of LETTRES is never filled, so a label
        ' given LETTRES(0) would match none of the letter checks and its round could never be
        ' finished. The eight draws are independent, so a letter can appear more than once in a
        ' round.
        lettreauhasard = Hasard(1, 26)
        ' The label text is the only record of this round's letters. The KeyDown handler reads it
        ' back from Label1.Text, so each entry must stay a single upper-case letter taken from
        ' LETTRES.
        Label1.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label2.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label3.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label4.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label5.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label6.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        Label7.Text = LETTRES(lettreauhasard)
        lettreauhasard = Hasard(1, 26)
        ' After the eight draws, Label1 to Label8 hold the round. The KeyDown handler asks for
        ' them in this numeric order, wherever the labels sit on the form.
        Label8.Text = LETTRES(lettreauhasard)
        ' The KeyDown handler hides each label as it is matched. Hiding is the only on-screen sign
        ' of progress, so all eight must be shown again for the new round.
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True

        ' Timer.Interval throws ArgumentOutOfRangeException for values below 1. From 100 the steps
        ' of 3 land exactly on 1 (100, 97, … 4, 1), so this guard holds it there. A different
        ' start value or step could jump past 1, for example 2 − 3 = −1, and throw here.
        If Timer1.Interval > 1 Then
            ' The decrement comes after the labels are refilled and shown. The new interval is
            ' read only by Timer1_Tick, where it sets both the pace of ticks and, through the
            ' thresholds there, the step this round uses. Worked values: after round 1 it is 97,
            ' after round 10 it is 70, and after round 17 it is 49.
            Timer1.Interval -= 3
        End If

    End Sub

    ''' <summary>
    ''' Puts A to Z, in order, into slots 1 to 26. It runs on Load and again from every ALPHA, and
    ''' writing the same values again changes nothing.
    ''' </summary>
    Sub ALPHABET()
        ' Index k holds the k-th letter of the alphabet, so LETTRES(1) is A, LETTRES(13) is M and
        ' LETTRES(26) is Z. This matches the fixed letters the KeyDown checks compare against.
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
        ' Slot 26 is the highest index the declaration allows. An index of 27 would throw
        ' IndexOutOfRangeException instead of returning a letter.
        LETTRES(26) = "Z"


    End Sub


    '   SUIVI    SUIVI
    '   SUIVI    SUIVI
    '   SUIVI    SUIVI
    '   SUIVI    SUIVI
    '   SUIVI    SUIVI

    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown

        ' The eight blocks below are separate Ifs, not ElseIf, so they all run in turn on the same
        ' key press. After a match moves lettreactuel on, the next block tests the same key
        ' against the next label. So a run of equal letters, for example A A B, is cleared up to
        ' the B by a single press of A. A wrong key or a key that is not a letter changes nothing
        ' and has no penalty. KeyCode leaves out Shift, so upper and lower case count the same.
        ' Keys arrive through Button1 because it is the only control here that can take focus.
        ' Enter or Space on the focused button also raise Click, which leaves the game.
        If lettreactuel = 1 Then

            ' Each test compares the label with a fixed upper-case letter, the same form ALPHABET
            ' stores. Any other text in LETTRES would never match.
            If Label1.Text = "A" Then

                ' A Select Case with one Case acts as an equality test on KeyCode. There is no
                ' Case Else, so any other key falls through and leaves both the label and
                ' lettreactuel unchanged.
                Select Case e.KeyCode
                    Case Keys.A
                        ' Only Visible changes on the label, and its Text stays. The remaining
                        ' Label1 checks in this block read the same letter, and each names a
                        ' different one, so none of them can match a second time.
                        Label1.Visible = False
                        ' Setting 2 is what lets the next block run in this same press. In the 26
                        ' checks of a block only one text can equal Label1.Text, so lettreactuel
                        ' rises by at most one here.
                        lettreactuel = 2
                End Select
            End If

            ' Each check pairs one text with the key of the same letter, so text B needs Keys.B. A
            ' label showing B ignores a press of A, even though the A check runs first.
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

            If Label1.Text = "D" Then

                Select Case e.KeyCode
                    Case Keys.D
                        Label1.Visible = False
                        lettreactuel = 2
                End Select
            End If

            ' KeyCode is a virtual-key code that Windows maps through the current keyboard layout.
            ' The player therefore presses whichever physical key types E on their layout.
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

            ' Digits from the top row or the numeric pad have their own Keys values, so they never
            ' equal any letter here and never move a label forward.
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
            ' Holding a key down repeats KeyDown, and each repeat is tested like a new press. A
            ' wrong key has no penalty, so holding a key can never lose ground.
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
            If Label1.Text = "Z" Then

                Select Case e.KeyCode
                    Case Keys.Z
                        Label1.Visible = False
                        ' Once the block 1 checks have run, lettreactuel can only be 1 (no match)
                        ' or 2, and the block 2 check further down relies on that.
                        lettreactuel = 2
                End Select
            End If


        End If  '   FIN DU LABEL   1

        ' This also runs in the same key press right after label 1 has matched, so that key is
        ' tested against Label2 as well.
        If lettreactuel = 2 Then

            ' Reached only with lettreactuel at 2, set either by an earlier press or by a Label1
            ' match in this press. Label1 is hidden at that point, so Label2 is the leftmost
            ' letter still shown.
            If Label2.Text = "A" Then

                Select Case e.KeyCode
                    Case Keys.A
                        Label2.Visible = False
                        ' Like 2 in block 1, this value never skips a label: each block moves
                        ' lettreactuel up by exactly one, and only on a match.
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

            ' Example: Label1 and Label2 both show E. One press of E hides both labels and leaves
            ' lettreactuel at 3, and the same E is then compared with Label3.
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
            If Label2.Text = "Z" Then

                Select Case e.KeyCode
                    Case Keys.Z
                        Label2.Visible = False
                        lettreactuel = 3

                End Select
            End If


        End If  '   FIN DU LABEL   2

        ' Reached in the same press whenever the blocks above have just matched, so a repeated
        ' letter keeps clearing forward.
        If lettreactuel = 3 Then

            ' Label3 is checked only after both earlier labels are hidden. Pressing Label3's
            ' letter while lettreactuel is still 1 or 2 is a miss, even though that letter is on
            ' screen.
            If Label3.Text = "A" Then

                Select Case e.KeyCode
                    Case Keys.A
                        Label3.Visible = False
                        ' Once this runs, three labels are hidden. In general lettreactuel − 1 is
                        ' the number of labels cleared so far in the round.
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


        End If  '   FIN DU LABEL   3


        ' Same rule as the blocks above: a match here moves lettreactuel to 5 and lets the same
        ' key be tested against Label5.
        If lettreactuel = 4 Then

            ' Label1 to Label3 are hidden by now, so this block decides whether the fourth letter
            ' is cleared. A partly cleared round carries nothing over except the bar's current
            ' value.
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


        End If  '   FIN DU LABEL   4

        ' Same rule as the blocks above: a match here moves lettreactuel to 6 and lets the same
        ' key be tested against Label6.
        If lettreactuel = 5 Then

            ' Misses cost nothing but time. The bar keeps draining on every tick whatever is
            ' typed, so the only pressure on the player comes from Timer1_Tick.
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


        End If  '   FIN DU LABEL   5


        ' Same rule as the blocks above: a match here moves lettreactuel to 7 and lets the same
        ' key be tested against Label7.
        If lettreactuel = 6 Then

            ' Clearing all eight labels is the only way to refill the bar. If the bar reaches 20
            ' or below while this label or a later one is still shown, the round is lost whatever
            ' was cleared.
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


        End If  '   FIN DU LABEL   6



        ' A match here moves lettreactuel to 8, and the same key is then tested against Label8,
        ' which can end the round in this same press.
        If lettreactuel = 7 Then

            ' If all eight labels show the same letter, one press of it runs the match in every
            ' block in turn. It clears the whole round and starts the next one through ALPHA in
            ' the same handler.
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
            If Label7.Text = "Z" Then

                Select Case e.KeyCode
                    Case Keys.Z
                        Label7.Visible = False
                        lettreactuel = 8

                End Select
            End If


        End If  '   FIN DU LABEL   7


        ' This is the last label. A match here ends the round through ALPHA instead of setting
        ' lettreactuel to 9, so lettreactuel always stays between 1 and 8.
        If lettreactuel = 8 Then

            ' In a later press, Label8 is the only letter still visible when this block runs. In
            ' the same press it can run right after Label7 has matched.
            If Label8.Text = "A" Then

                Select Case e.KeyCode
                    Case Keys.A
                        Label8.Visible = False
                        ' ALPHA starts the next round at once. It sets lettreactuel back to 1,
                        ' refills and shows all eight labels, so Label8 comes back straight away,
                        ' refills the bar and cuts the interval. The checks after this one see the
                        ' new Label8 text, but the key is still the same. Each later check names a
                        ' different letter, so one press can never start two rounds. Block 1 has
                        ' already run, so this press does not carry into the new round.
                        ALPHA()

                End Select
            End If

            ' The lettreactuel test for this block was made once on entry, so these checks still
            ' run after an earlier one has called ALPHA. Example: B was pressed to clear a B, and
            ' ALPHA drew C for the new Label8. The C check below then compares Keys.B with C and
            ' does nothing.
            If Label8.Text = "B" Then

                Select Case e.KeyCode
                    Case Keys.B
                        Label8.Visible = False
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
                        ' Z is the last check in the handler. After a round-ending match, the
                        ' method returns with the new round's state already set for the next
                        ' KeyDown.
                        ALPHA()

                End Select
            End If


        End If  '   FIN DU LABEL   8


    End Sub


    ''' <summary>
    ''' Reached by clicking the X button, and also by pressing Enter or Space, because Button1 keeps
    ''' the focus during play.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1 here is the Visual Basic default instance. This path and the losing path in
        ' Timer1_Tick show the same Form1 window.
        Form1.Show()
        ' Nothing is saved when the form closes. Whatever round was in progress is left behind
        ' with the closed form.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each tick lowers the bar by a step chosen from the current interval. A shorter interval
    ''' gives both more ticks per second and bigger steps, and the interval only changes in ALPHA.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Interval is never below 1, so the whole body runs on every tick, also from round 33 on,
        ' when ALPHA has brought it from the default 100 to exactly 1.
        If Timer1.Interval > 0 Then
            ' The step depends on the interval, and the interval is 100 − 3n in round n. Rounds
            ' 1–9 (97 to 73 ms) use 17, rounds 10–16 (70 to 52) use 19, rounds 17–23 (49 to 31)
            ' use 22 and rounds 24 on (28 to 1) use 25. Round 1 takes 58 ticks of 97 ms, about 5.6
            ' s. Round 24 takes 40 ticks of 28 ms, about 1.1 s.
            If Timer1.Interval > 70 Then
                ' Round 9, at 73 ms, is the fastest round with this step. It still takes 58 ticks,
                ' about 4.2 s, against about 5.6 s in round 1.
                ProgressBar1.Value = ProgressBar1.Value - 17
            End If
            ' These Ifs are separate, not ElseIf, but their ranges do not overlap (above 70, 51 to
            ' 70, 31 to 50, 1 to 30). So exactly one subtraction happens on each tick. VB's And
            ' evaluates both sides, which is harmless for two property reads.
            If Timer1.Interval <= 70 And Timer1.Interval > 50 Then
                ' Round 10, at 70 ms, is the first to use 19. 1000 − 19 × 51 = 31, and the 52nd
                ' tick reaches 12, so the round lasts about 3.6 s.
                ProgressBar1.Value = ProgressBar1.Value - 19
            End If
            If Timer1.Interval <= 50 And Timer1.Interval > 30 Then
                ' Round 17, at 49 ms, is the first to use 22. 1000 − 22 × 44 = 32, and tick 45
                ' reaches 10, so the round lasts about 2.2 s.
                ProgressBar1.Value = ProgressBar1.Value - 22
            End If
            If Timer1.Interval <= 30 And Timer1.Interval > 0 Then
                ' Windows does not raise timer messages faster than its minimum timer period. So
                ' the 1 ms interval reached from round 33 on does not give a thousand ticks per
                ' second.
                ProgressBar1.Value = ProgressBar1.Value - 25
            End If
            If Not Timer1.Interval > 0 Then
                Timer1.Interval = 1
            End If

            ' The threshold of 20 and the four step sizes keep Value from going below the bar's
            ' Minimum of 0, which ProgressBar rejects with an exception. Each round starts at 1000
            ' and keeps one step, so the bar ends on 1000 mod step. With 17 it goes 31 → 14, with
            ' 19 it goes 31 → 12, with 22 it goes 32 → 10, and with 25 it goes 25 → 0. A bigger
            ' step or a lower threshold could make one more subtraction go below 0 before this
            ' check runs.
            If Not ProgressBar1.Value > 20 Then
                ' Stop comes first so that no tick can lower the bar again while Form1 is shown
                ' and this form closes.
                Timer1.Stop()
                ' The same default instance as in Button1_Click, so losing and leaving both bring
                ' back one Form1 window.
                Form1.Show()
                ' Form1 is shown before this form closes, so a window is always on screen when the
                ' game ends.
                Me.Close()
                ' The message box comes after Close, so it appears once this form is closed and
                ' Form1 is already shown. MsgBox holds this handler until it is dismissed.
                MsgBox("Perdu !")


            End If

        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        MsgBox(lettreactuel)


    End Sub


End Class
