''' <summary>
''' Polls an external process on a timer, reads three floating-point values from one memory
''' location, shows them as a comma-separated string and lets global hotkeys act on that string.
''' Each Timer1 tick first rolls the key sets so KeyPressed reports only new presses, then reads the
''' values, then checks the hotkeys in a fixed order. F12 swaps the two radio buttons, F2 and F10
''' call NodeOpen and NodeClose, and F4 and F5 pass preNodeCords or the current string to
''' Capturedat. Alt+1 to 4 store the current string in four slots, Ctrl+1 to 4 pass a stored slot to
''' Capturedat, and sounds confirm each action or flag an empty slot.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' cords1 to cords4 are the slots filled by Alt+digit and stay Nothing until first stored.
    ''' </summary>
    Dim CurrentCords, cords1, cords2, cords3, cords4 As String
    ''' <summary>
    ''' keysDown holds keys found down during this tick and keysDownBefore those from the previous
    ''' tick; only keys queried through KeyPressed are recorded.
    ''' </summary>
    Dim keysDown, keysDownBefore As New List(Of Keys)

    ''' <summary>
    ''' True only on the first tick that the key is down, so a press held over several ticks acts
    ''' once. Every call in one tick gives the same answer.
    ''' </summary>
    Private Function KeyPressed(ByVal key As Keys) As Boolean
        ' A released key is left out of keysDown, so its next press counts as new.
        If GetAsyncKeyState(key) = 0 Then Return False
        If Not keysDown.Contains(key) Then keysDown.Add(key)
        Return Not keysDownBefore.Contains(key)
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This must run before any KeyPressed call in the tick, or keys seen this tick would be
        ' compared against themselves.
        keysDownBefore = keysDown
        keysDown = New List(Of Keys)
        ' Three reads at offsets 52, 56 and 60 from the same base pointer, each scaled by 16; a
        ' value of 1.5 gives Str(24) = " 24", and Trim drops the sign space to give "24".
        CurrentCords = Trim(Str(ReadFloat("gta-vc", (ReadInteger("gta-vc", &H7E49C0, 4) + 52), 4) * 16)) & ", " & Trim(Str(ReadFloat("gta-vc", (ReadInteger("gta-vc", &H7E49C0, 4) + 56), 4) * 16)) & ", " & Trim(Str(ReadFloat("gta-vc", (ReadInteger("gta-vc", &H7E49C0, 4) + 60), 4) * 16))
        TxtMA.Text = CurrentCords
      
        If KeyPressed(Keys.F12) Then
            ' Any state other than straight-only falls to Else, which always ends with straight
            ' line checked.
            If RadioStraightLine.Checked = True And RadioJunction.Checked = False Then
                RadioJunction.Checked = True
                RadioStraightLine.Checked = False

                ' The counter gives each play a sound name not used before in this run.
                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(20, False, 1000)
                End With

            Else
                RadioJunction.Checked = False
                RadioStraightLine.Checked = True

                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(21, False, 1000)
                End With
            End If
        End If

        If KeyPressed(Keys.F2) Then
            NodeOpen()
        End If

        If KeyPressed(Keys.F4) Then
            Capturedat(preNodeCords)
        End If

        If KeyPressed(Keys.F5) Then
            Capturedat(CurrentCords)
        End If


        ' Because And does not short-circuit, KeyPressed(D1) runs even without Alt, so D1 is
        ' recorded and the Ctrl check below gets the same answer this tick.
        If My.Computer.Keyboard.AltKeyDown = True And KeyPressed(Keys.D1) Then
            intSound = intSound + 1
            With (snd)
                .Name = "SOUND" & intSound
                .play(15, False, 1000)
            End With

            cords1 = CurrentCords
        End If

        If My.Computer.Keyboard.AltKeyDown = True And KeyPressed(Keys.D2) Then
            intSound = intSound + 1
            With (snd)
                .Name = "SOUND" & intSound
                .play(15, False, 1000)
            End With
            cords2 = CurrentCords
        End If

        If My.Computer.Keyboard.AltKeyDown = True And KeyPressed(Keys.D3) Then
            intSound = intSound + 1
            With (snd)
                .Name = "SOUND" & intSound
                .play(15, False, 1000)
            End With
            cords3 = CurrentCords
        End If

        If My.Computer.Keyboard.AltKeyDown = True And KeyPressed(Keys.D4) Then
            intSound = intSound + 1
            With (snd)
                .Name = "SOUND" & intSound
                .play(15, False, 1000)
            End With
            cords4 = CurrentCords
        End If


        ' Only the left Ctrl key is read, and it is read globally through GetAsyncKeyState.
        If (GetAsyncKeyState(Keys.LControlKey) <> 0) And KeyPressed(Keys.D1) Then
            ' An unset slot is Nothing with length 0 and plays sound 16 instead; a stored "0, 0,
            ' 0" has length 7 and passes.
            If Len(cords1) >= 5 Then
                Capturedat(cords1)
            Else
                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(16, False, 1000)
                End With
            End If
        End If

        If (GetAsyncKeyState(Keys.LControlKey) <> 0) And KeyPressed(Keys.D2) Then
            If Len(cords2) >= 5 Then
                Capturedat(cords2)
            Else
                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(16, False, 1000)
                End With
            End If
        End If

        If (GetAsyncKeyState(Keys.LControlKey) <> 0) And KeyPressed(Keys.D3) Then
            If Len(cords3) >= 5 Then
                Capturedat(cords3)
            Else
                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(16, False, 1000)
                End With
            End If
        End If

        If (GetAsyncKeyState(Keys.LControlKey) <> 0) And KeyPressed(Keys.D4) Then
            If Len(cords4) >= 5 Then
                Capturedat(cords4)
            Else
                intSound = intSound + 1
                With (snd)
                    .Name = "SOUND" & intSound
                    .play(16, False, 1000)
                End With
            End If
        End If

        If KeyPressed(Keys.F10) Then
            NodeClose()
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 1
        ComboBoxfg1.SelectedIndex = 1
        ComboBoxfg2.SelectedIndex = 0
        ComboBoxfg3.SelectedIndex = 5
        Label4.Text = "0 = Peds" & vbCrLf & "1 = Cars trucks" & vbCrLf & "2 = Boats"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The length test skips empty and one-character text before copying.
        If Len(TextBox1.Text) > 1 Then Clipboard.SetText(TextBox1.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.forum.example/index.php?showuser=1000")
    End Sub

End Class
