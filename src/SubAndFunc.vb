''' <summary>
''' Collects up to twelve coordinate strings for a road feature while a node is "open", plays a
''' numbered sound after each capture or rejection, and on close turns the points into text rows
''' appended to Form1.TextBox1. NodeOpen resets the counter, Capturedat stores each point into
''' cappos starting at index 1, and NodeClose hands off to linecapture or junctioncapture according
''' to Form1's radio buttons. Both writers reorder cappos, fill nodeNext, pad unused slots with
''' "Null", then emit a header row and twelve point rows. All state lives in module fields, so calls
''' must run in open, capture, close order.
''' </summary>
Module SubAndFunc
    Public Node As String = "close"
    Public Nodetype As Integer                  '0= null, 1=node/center line/boundary, 2 = edge of the road(start/ end)
    ''' <summary>
    ''' Declared with bounds 0 to 12, but only slots 1 to 12 are read or written.
    ''' </summary>
    Public cappos(12) As String
    Private nodeNext(12) As Integer
    Public captureCnt As Integer
    Public preNodeCords As String
    ''' <summary>
    ''' Raised before every playback so each sound instance gets a fresh name such as "SOUND3".
    ''' </summary>
    Public intSound As Integer = 0
    Public snd As New sound

    Public Sub NodeOpen()
        Node = "open"
        ' Resetting makes the next Capturedat write to cappos(1).
        captureCnt = 0
        intSound = intSound + 1
        With snd
            .Name = "SOUND" & intSound
            .play(13, False, 1000)
        End With
    End Sub

    Public Sub NodeClose()
        ' Only an open node produces output; closing an already closed node just plays sound 19.
        If Node = "open" Then
            Node = "close"
        If Form1.RadioStraightLine.Checked = True Then '12th FEB[start]
            linecapture()
        ElseIf Form1.RadioJunction.Checked = True Then
            junctioncapture()
        End If                                         '12th FEBend]
        ElseIf Node = "close" Then
            intSound = intSound + 1
        With snd
            .Name = "SOUND" & intSound
            .play(19, False, 1000)
        End With
        End If
        captureCnt = 0
    End Sub

    Public Sub Capturedat(ByVal Coordinates As String)
        ' With twelve points stored, the next call closes the node instead of storing a
        ' thirteenth; in junction mode this happens on the call after the fourth point.
        If captureCnt = 12 Then
            NodeClose()
            Exit Sub
        End If
        If Form1.RadioJunction.Checked = True And captureCnt = 4 Then
            NodeClose()
            Exit Sub
        End If
        ' The counter advances even while the node is closed, until NodeOpen or NodeClose resets
        ' it.
        captureCnt = captureCnt + 1
        If Node = "open" Then
            cappos(captureCnt) = Coordinates
            intSound = intSound + 1
            With snd
                .Name = "SOUND" & intSound
                ' The sound index equals the point number, 1 to 12.
                .play(captureCnt, False, 1000)
            End With
        Else
            intSound = intSound + 1
            With snd
                .Name = "SOUND" & intSound
                .play(19, False, 1000)
            End With
        End If
    End Sub

    '12th FEB[start]
    Private Sub linecapture()
        Dim Tempoint As String
        Dim j, k As Integer
        Dim i As Integer
        Dim attributes As String
        'if only one point  is marked
        If captureCnt = 1 Or captureCnt = 0 Then
            intSound = intSound + 1
            With snd
                .Name = "SOUND" & intSound
                .play(18, False, 1000)
            End With
            Exit Sub
        End If
        ' Keeps the last captured point before cappos is rearranged.
        preNodeCords = cappos(captureCnt)

        ' Rotates left by one: points 2 to 12 move to slots 1 to 11 with nodeNext 1 to 10 and -1
        ' for slot 11, and the first point goes to slot 12 with 0.
        If captureCnt = 12 Then
            Tempoint = cappos(1)
            For j = 1 To 12
                If j = 12 Then
                    cappos(j) = Tempoint
                    nodeNext(j) = 0
                Else
                    cappos(j) = cappos(j + 1)
                    If j = 11 Then
                        nodeNext(j) = -1
                    Else
                        nodeNext(j) = j
                    End If
                End If

            Next
        ElseIf captureCnt = 2 Then
            ' Two points are swapped: the second gets nodeNext -1, the first 0, and slots 3 to 12
            ' become "Null".
            Tempoint = cappos(1)
            cappos(1) = cappos(2)
            nodeNext(1) = -1
            cappos(2) = Tempoint
            nodeNext(2) = 0
            For k = 3 To 12
                cappos(k) = "Null"
                nodeNext(k) = 0
            Next

        Else
            ' Example with five points p1 to p5: slots 1 to 3 get p2, p3, p4 with nodeNext 1, 2,
            ' 10; slot 11 gets p5 with -1; slots 4 to 10 become "Null"; slot 12 gets p1 with 0.
            Tempoint = cappos(1)
            For j = 1 To 12
                If j = 12 Then
                    cappos(12) = Tempoint
                    nodeNext(12) = 0
                Else
                    If j = captureCnt - 1 Then
                        cappos(11) = cappos(captureCnt)
                        nodeNext(11) = -1
                        cappos(j) = "Null"
                        nodeNext(j) = 0
                    ElseIf (j >= captureCnt) And Not (j = 11) Then
                        cappos(j) = "Null"
                        nodeNext(j) = 0
                    Else
                        If j = 11 Then

                        Else

                            cappos(j) = cappos(j + 1)
                            If j = captureCnt - 2 Then
                                nodeNext(j) = 10
                            Else
                                nodeNext(j) = j
                            End If
                        End If
                    End If
                End If
            Next

        End If

        ' Header row: ComboBox1 text followed by ", -1".
        Form1.TextBox1.Text = Form1.TextBox1.Text + Form1.ComboBox1.Text + ", " + "-1" + vbCrLf
        For i = 1 To 12
            ' Chained middle points, whose nodeNext is neither 0 nor -1, get type 2; other filled
            ' slots get 1 and "Null" slots 0.
            If nodeNext(i) = 0 Or nodeNext(i) = -1 Then
                If cappos(i) = "Null" Then
                    Nodetype = 0
                Else
                    Nodetype = 1
                End If
            Else
                Nodetype = 2
            End If

            ' "Null" slots are overwritten with zero coordinates and six zero attributes; real
            ' points take trimmed values from Form1's text and combo boxes.
            If cappos(i) = "Null" Then
                cappos(i) = "0" + ", " + "0" + ", " + "0"
                attributes = "," + "0" + "," + "0" + "," + "0" + "," + "0" + "," + "0" + "," + "0"

            Else
                attributes = ", " + Trim(Form1.TextBoxmedian.Text) + ", " + Trim(Form1.TextBoxleft.Text) + ", " + Trim(Form1.TextBoxright.Text) + ", " + Trim(Form1.ComboBoxfg1.Text) + ", " + Trim(Form1.ComboBoxfg2.Text) + ", " + Trim(Form1.ComboBoxfg3.Text)
            End If

            ' Row layout: type, nodeNext, 0, coordinates, six attributes.
            Form1.TextBox1.Text = Form1.TextBox1.Text + " " + Trim(Str(Nodetype)) + ", " + Trim(Str(nodeNext(i))) + ", " + "0, " + cappos(i) + attributes + vbCrLf
        Next
        intSound = intSound + 1
        With snd
            .Name = "SOUND" & intSound
            .play(14, False, 1000)
        End With
    End Sub
    Private Sub junctioncapture()
        Dim i, j As Integer
        Dim attributes As String
        'if only one point  is marked
        If captureCnt = 1 Or captureCnt = 0 Then
            intSound = intSound + 1
            With snd
                .Name = "SOUND" & intSound
                .play(18, False, 1000)
            End With
            Exit Sub
        End If
        preNodeCords = cappos(captureCnt)
        ' More than four points play sound 17 and write nothing.
        If captureCnt > 4 Then
            intSound = intSound + 1
            With snd
                .Name = "SOUND" & intSound
                .play(17, False, 1000)
            End With
            Exit Sub
        Else

            ' Points keep capture order; the first gets nodeNext -1 and the rest 0.
            For i = 1 To captureCnt
                If i = 1 Then
                    nodeNext(1) = -1
                Else
                    nodeNext(i) = 0
                End If
            Next
            For j = captureCnt + 1 To 12
                cappos(j) = "Null"
                nodeNext(j) = 0
            Next

        End If

        Form1.TextBox1.Text = Form1.TextBox1.Text + Form1.ComboBox1.Text + ", " + "-1" + vbCrLf
        For i = 1 To 12

            ' Every nodeNext here is 0 or -1, so the type is always set: 0 for "Null", 2 for slot
            ' 1, 1 otherwise.
            If nodeNext(i) = 0 Or nodeNext(i) = -1 Then
                If cappos(i) = "Null" Then
                    Nodetype = 0
                ElseIf i = 1 Then
                    Nodetype = 2
                Else
                    Nodetype = 1
                End If
            End If

            If cappos(i) = "Null" Then
                cappos(i) = "0" + ", " + "0" + ", " + "0"
                attributes = "," + "0" + "," + "0" + "," + "0" + "," + "0" + "," + "0" + "," + "0"
            Else
                attributes = ", " + Trim(Form1.TextBoxmedian.Text) + ", " + Trim(Form1.TextBoxleft.Text) + ", " + Trim(Form1.TextBoxright.Text) + ", " + Trim(Form1.ComboBoxfg1.Text) + ", " + Trim(Form1.ComboBoxfg2.Text) + ", " + Trim(Form1.ComboBoxfg3.Text)
            End If

            '10th feb 2015'
            Form1.TextBox1.Text = Form1.TextBox1.Text + " " + Trim(Str(Nodetype)) + ", " + Trim(Str(nodeNext(i))) + ", " + "0, " + cappos(i) + attributes + vbCrLf

        Next

        ' Sound 14 marks that the rows were written.
        intSound = intSound + 1
        With snd
            .Name = "SOUND" & intSound
            .play(14, False, 1000)
        End With
    End Sub
End Module
