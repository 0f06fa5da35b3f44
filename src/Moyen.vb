''' <summary>
''' Runs a timed typing round on one form: eight random uppercase letters are dealt into Label1 to
''' Label8, the player types them in order through Button1's KeyDown, and Timer1 drains ProgressBar1
''' on every tick. ALPHA deals each row, refilling the bar, setting the shared position lettreactuel
''' back to 1 and cutting the timer interval by 3 ms. The key handler hides each matched label and
''' moves lettreactuel on, calling ALPHA after the eighth letter, so only a finished row refills the
''' bar. The tick handler picks its drain step from the current interval and, once the bar is at 20
''' or less, stops the timer and returns to Form1.
''' </summary>
Public Class moyen
    ''' <summary>
    ''' LETTRES(26) has 27 slots, 0 to 26. The letters sit at 1 to 26 so that an index matches the
    ''' letter's place in the alphabet; slot 0 stays Nothing.
    ''' </summary>
    Dim LETTRES(26) As String
    ''' <summary>
    ''' This holds only the latest draw and is overwritten for each label, so after ALPHA it
    ''' reflects Label8 alone.
    ''' </summary>
    Dim lettreauhasard As Integer
    ''' <summary>
    ''' This is the position, 1 to 8, of the next label to type. The key handler reacts only to the
    ''' label at this position and never reads Visible, so this value alone decides which label is
    ''' active.
    ''' </summary>
    Dim lettreactuel As Integer = 1

    ''' <summary>
    ''' The timer starts before the first row is dealt. ALPHA runs to the end before any tick can be
    ''' handled, so the first tick already sees a full bar and the 97 ms interval.
    ''' </summary>
    Private Sub moyen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
        ' LETTRES must hold A to Z before ALPHA reads it for the first draw. ALPHA also fills the
        ' table again at its own start, so every row reads the same table.
        ALPHABET()
        ' Key presses are dispatched only after Load returns, so the first press always meets a
        ' dealt row, all eight labels visible and lettreactuel at 1.
        ALPHA()
    End Sub
    ''' <summary>
    ''' Deals one row and resets the round state for it. Within this class it is called once from
    ''' Load and then from each of the 26 matching branches for Label8, so each call marks one
    ''' finished row, and that count drives the interval down. The bar, the letter table and the
    ''' position are all reset before any label text changes. Every label is then rewritten, so no
    ''' letter from the previous row survives.
    ''' </summary>
    Public Sub ALPHA()
        ' The bar refills to its Maximum (1000 in the designer) on every new row, so time left over
        ' does not carry forward.
        ProgressBar1.Value = ProgressBar1.Maximum
        ALPHABET()
        ' Without this reset the key handler would keep testing position 8 against the new row,
        ' and the first seven labels could never be cleared.
        lettreactuel = 1
        ' The result must lie in 1 to 26, because LETTRES(0) is never filled and an index above 26
        ' throws. Nothing here stops the same letter from being drawn for several labels; see the
        ' key handler for how a run of repeats is cleared.
        lettreauhasard = Hasard(1, 26)
        ' A draw of 5 makes this LETTRES(5), which is "E". The key handler later compares the
        ' label's text, not the index, so the index is not needed once the label is set.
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
        Label8.Text = LETTRES(lettreauhasard)

        'on rend les labels de nouveau visibles : 
        Label1.Visible = True
        ' Labels hidden by the key handler are shown again here, so a fresh row always starts with
        ' all eight letters visible.
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        ' The key handler hides Label8 just before it calls ALPHA, and this line shows it again
        ' within that same call. The eighth label therefore never stays hidden; only its text
        ' changes to the new letter.
        Label8.Visible = True

        ' Timer1.Interval is not set in the designer, so it starts at the Timer default of 100 ms.
        ' Load already calls ALPHA, so the first row runs at 97 ms, and the row after k finished
        ' rows runs at 97 - 3k ms. The steps land exactly on 1 at k = 32, after which the interval
        ' stays put. A start value that is not 1 more than a multiple of 3 would step to 0 or
        ' below, which Timer rejects with an exception.
        If Timer1.Interval > 1 Then
            'on accelere le rythme des nouveaux mots
            Timer1.Interval = Timer1.Interval - 3

        End If

    End Sub
    ''' <summary>
    ''' This fills slots 1 to 26 with uppercase A to Z. The key handler compares label text against
    ''' these exact uppercase strings, so any other text in a label would never match a key and the
    ''' row would stop at that position.
    ''' </summary>
    Public Sub ALPHABET()
        ' Slot n holds the nth letter, so a draw of 1 gives "A", 13 gives "M" and 26 gives "Z".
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
        ' Slot 26 is the array's upper bound, so Z is the last entry, and the upper argument of 26
        ' passed in ALPHA lines up with it.
        LETTRES(26) = "Z"

    End Sub

    ''' <summary>
    ''' Keys are read from Button1's KeyDown, and Button1 is the only control on the form that can
    ''' hold focus, so input counts only while it has it. Each press is matched only against the
    ''' label at position lettreactuel. A wrong key changes nothing: there is no penalty beyond the
    ''' bar's normal drain. e.KeyCode carries no modifier flags, so Shift or Caps Lock does not stop
    ''' a letter from matching.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown

        ' Only one of the 26 tests below can match, because each pairs one letter with its own
        ' key. A match sets lettreactuel to the next position rather than adding to it.
        If lettreactuel = 1 Then
            ' With Label1 holding "Q" and W pressed, only the Q test gets past its If. Its Select
            ' then finds that Keys.W is not Keys.Q, so the press ends with Label1 visible and
            ' lettreactuel still 1. A press of Q instead hides Label1 and moves the position to 2.
            If Label1.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label1.Visible = False
                        ' The outer test on lettreactuel = 1 is read only once, on entry. So after
                        ' this line the remaining Label1 tests in this block still run, but none
                        ' can pass, because Label1.Text equals only one letter.
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
            If Label1.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label1.Visible = False
                        lettreactuel = 2
                    Case Else
                End Select
            End If
        End If

        ' The blocks run in order within one key press, and each one can advance lettreactuel. The
        ' same key is then tested against the next label too, so a run of equal letters falls to
        ' one press. For a row starting "E E K", a single E hides both E labels and leaves the
        ' game waiting on K.
        If lettreactuel = 2 Then
            ' This block is reached in two ways: by a later press while lettreactuel is already 2,
            ' or in the same press that has just cleared Label1. Either way it reads only
            ' Label2.Text, so Label1's state plays no part here.
            If Label2.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
            If Label2.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label2.Visible = False
                        lettreactuel = 3
                    Case Else
                End Select
            End If
        End If

        ' For a row starting "A A B", a press of A clears Label1 and Label2 and sets the position
        ' to 3. This block then sees "B", does not match A, and leaves the position at 3. Blocks 4
        ' to 8 are skipped at their outer test, so the cascade stops at the first letter that
        ' differs from the key.
        If lettreactuel = 3 Then
            If Label3.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
            If Label3.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label3.Visible = False
                        lettreactuel = 4
                    Case Else
                End Select
            End If
        End If

        ' Inside this handler lettreactuel only rises, one step for each matched block. Only ALPHA
        ' sets it back to 1, so within a single press it can climb from its start value as far as
        ' 8 but can never go down.
        If lettreactuel = 4 Then
            If Label4.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
            If Label4.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label4.Visible = False
                        lettreactuel = 5
                    Case Else
                End Select
            End If
        End If

        ' When lettreactuel is 5, Label1 to Label4 are already hidden and the first four blocks
        ' stop at their outer test. A press then costs only this block's 26 comparisons, plus
        ' those of any later block the cascade reaches.
        If lettreactuel = 5 Then
            If Label5.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
            If Label5.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label5.Visible = False
                        lettreactuel = 6
                    Case Else
                End Select
            End If
        End If

        ' No line in this handler sets Visible back to True. A cleared label therefore stays
        ' hidden until ALPHA deals the next row, and the hidden labels always form an unbroken run
        ' from Label1 up to the label just before the current position.
        If lettreactuel = 6 Then
            If Label6.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
            If Label6.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label6.Visible = False
                        lettreactuel = 7
                    Case Else
                End Select
            End If
        End If

        ' A match on Label7 sets the position to 8 and lets the final block below run in the same
        ' press. One key can thus clear the seventh letter and, if the eighth is the same letter,
        ' finish the whole row. If all eight labels hold one letter, a single press runs every
        ' block and deals a new row.
        If lettreactuel = 7 Then
            If Label7.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
            If Label7.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label7.Visible = False
                        lettreactuel = 8
                    Case Else
                End Select
            End If
        End If

        ' Finishing the eighth letter deals a new row at once. ALPHA resets lettreactuel to 1, and
        ' no block follows this one, so the current press is never tested against the new row. The
        ' remaining tests here do see the new Label8 text, but each needs its own key, and the
        ' pressed key's test has already run, so none of them fires.
        If lettreactuel = 8 Then
            ' Unlike the blocks above, a match here does not set lettreactuel itself. ALPHA sets
            ' it to 1, so the position never goes past 8.
            If Label8.Text = "A" Then
                Select Case e.KeyCode
                    Case Keys.A
                        Label8.Visible = False
                        ' ALPHA runs inside this key event, so the bar refill and the 3 ms
                        ' interval cut are done before the handler returns. A row finished with
                        ' the bar at 30 sends it straight back to its Maximum before the next tick
                        ' can drain it again.
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "B" Then
                Select Case e.KeyCode
                    Case Keys.B
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "C" Then
                Select Case e.KeyCode
                    Case Keys.C
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "D" Then
                Select Case e.KeyCode
                    Case Keys.D
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "E" Then
                Select Case e.KeyCode
                    Case Keys.E
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "F" Then
                Select Case e.KeyCode
                    Case Keys.F
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "G" Then
                Select Case e.KeyCode
                    Case Keys.G
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "H" Then
                Select Case e.KeyCode
                    Case Keys.H
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "I" Then
                Select Case e.KeyCode
                    Case Keys.I
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "J" Then
                Select Case e.KeyCode
                    Case Keys.J
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "K" Then
                Select Case e.KeyCode
                    Case Keys.K
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "L" Then
                Select Case e.KeyCode
                    Case Keys.L
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "M" Then
                Select Case e.KeyCode
                    Case Keys.M
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "N" Then
                Select Case e.KeyCode
                    Case Keys.N
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "O" Then
                Select Case e.KeyCode
                    Case Keys.O
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "P" Then
                Select Case e.KeyCode
                    Case Keys.P
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "Q" Then
                Select Case e.KeyCode
                    Case Keys.Q
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "R" Then
                Select Case e.KeyCode
                    Case Keys.R
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "S" Then
                Select Case e.KeyCode
                    Case Keys.S
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "T" Then
                Select Case e.KeyCode
                    Case Keys.T
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "U" Then
                Select Case e.KeyCode
                    Case Keys.U
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "V" Then
                Select Case e.KeyCode
                    Case Keys.V
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "W" Then
                Select Case e.KeyCode
                    Case Keys.W
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "X" Then
                Select Case e.KeyCode
                    Case Keys.X
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "Y" Then
                Select Case e.KeyCode
                    Case Keys.Y
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
            If Label8.Text = "Z" Then
                Select Case e.KeyCode
                    Case Keys.Z
                        Label8.Visible = False
                        ALPHA()
                    Case Else
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' A focused button also raises Click on Enter or Space. Those keys therefore leave the game
    ''' rather than being tested as letters. Form1 is shown before this form closes, so a window
    ''' stays open throughout.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1 is used through the Visual Basic default instance, so each return from this form
        ' shows that same instance rather than creating a new one.
        Form1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tick drains the bar by a step that grows as the interval shrinks, so ticks get both
    ''' faster and larger. The step is 13 above 70 ms, 15 from 51 to 70, 17 from 31 to 50 and 20
    ''' from 1 to 30. At 97 ms, 76 ticks (about 7.4 s) take 1000 down to 12. At 70 ms, 66 ticks
    ''' (about 4.6 s) take it down to 10.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Timer1.Interval > 0 Then
            ' ALPHA lowers the interval by 3 per row from 97, so the first nine rows (97 down to
            ' 73 ms) drain by 13 per tick. The next seven rows (70 to 52 ms) drain by 15, the next
            ' seven (49 to 31 ms) by 17, and from the twenty-fourth row on (28 ms down to 1) by
            ' 20.
            If Timer1.Interval > 70 Then
                ' From a full bar of 1000 the first tick leaves 987. Each later tick subtracts
                ' from whatever value is current, so a row finished mid-drain restarts the count
                ' from the Maximum.
                ProgressBar1.Value = ProgressBar1.Value - 13
            End If
            ' The four ranges do not overlap and together cover every interval from 1 up. Since
            ' the outer test already requires an interval above 0, exactly one of the four steps
            ' is applied on each tick.
            If Timer1.Interval <= 70 And Timer1.Interval > 50 Then
                ' At 52 ms, the last row that uses this step, the 66 ticks that bring 1000 down to
                ' 10 take about 3.4 s at the nominal interval.
                ProgressBar1.Value = ProgressBar1.Value - 15
            End If
            If Timer1.Interval <= 50 And Timer1.Interval > 30 Then
                ' A step of 17 takes 1000 down to 31 after 57 ticks, which is still above 20, and
                ' to 14 after 58 ticks, which ends the game. That is about 2.8 s at 49 ms and
                ' about 1.8 s at 31 ms.
                ProgressBar1.Value = ProgressBar1.Value - 17
            End If
            If Timer1.Interval <= 30 And Timer1.Interval > 0 Then
                ' A step of 20 reaches exactly 20 after 49 ticks, which ends the game without
                ' going lower. That is about 1.4 s at 28 ms, and 49 nominal milliseconds once the
                ' interval has settled at 1.
                ProgressBar1.Value = ProgressBar1.Value - 20
            End If
            If Timer1.Interval <= 0 Then
                Timer1.Interval = 1
            End If
            ' The game ends once the bar is at 20 or less, and 20 is also the largest step a tick
            ' takes. So a tick that starts above 20 leaves at least 1, and Value never goes below
            ' the bar's Minimum of 0, which would throw. Any step raised above 20 would break
            ' this.
            If ProgressBar1.Value <= 20 Then
                ' Stop comes first because MsgBox is modal and keeps messages flowing. A live
                ' timer would run this handler again during the message and step a bar that is
                ' already at 20 or less below zero.
                Timer1.Stop()
                ' Losing ends with the same two steps as Button1_Click, so both ways out of the
                ' round bring Form1 back before this form closes.
                Form1.Show()
                Me.Close()
                ' This runs after Form1 has been shown and this form has closed, so the message is
                ' the last step of the game-over path.
                MsgBox("Perdu !")
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        MsgBox(lettreactuel)
    End Sub
End Class
