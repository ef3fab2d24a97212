''' <summary>
''' Plays WAV files from the application's Sounds folder through the Windows MCI string interface,
''' using Name as the device alias. The caller sets Name first, then calls play with a sound id.
''' play closes whatever device that alias already holds, asks GetFile for the quoted path of the
''' id, opens the file under the alias, starts playback (looping if asked), and then sets the
''' volume. Because MCI aliases are shared across the process, instances with the same Name drive
''' the same device.
''' </summary>
Public Class sound
    ''' <summary>
    ''' This is the ANSI entry point. The integer result is ignored by every call here, so MCI
    ''' failures pass silently.
    ''' </summary>
    Public Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
    ''' <summary>
    ''' This is the MCI alias used in every command that play builds. It must be set before play is
    ''' called.
    ''' </summary>
    Private oName As String = Nothing

    Public Property Name() As String
        Get
            Return oName
        End Get
        Set(ByVal value As String)
            oName = value
        End Set
    End Property

    ''' <summary>
    ''' For example, play(13, False) opens "...\Sounds\NodeOpen.wav" under the alias, plays it once,
    ''' and then sets the volume to 1000.
    ''' </summary>
    Public Sub play(ByVal id As Integer, ByVal repeat As Boolean, Optional ByVal vol As Integer = 1000)
        Dim cmd, ret As String
        ' A Name played before still holds its device, which is closed so that Open can reuse
        ' the alias.
        cmd = "close " & oName
        ' The return length passed is 0, so MCI writes no reply into ret.
        ret = 0
        mciSendString(cmd, ret, 0, 0)
        If repeat Then
            cmd = "Open " & GetFile(id) & " alias " & oName
            ret = 0
            mciSendString(cmd, ret, 0, 0)
            ' The repeat flag loops the sound until the alias is closed, such as by the close at
            ' the start of the next play.
            cmd = "play " & oName & " repeat"
            ret = 0
            mciSendString(cmd, ret, 0, 0)
        Else
            cmd = "Open " & GetFile(id) & " alias " & oName
            ret = 0
            mciSendString(cmd, ret, 0, 0)
            cmd = "play " & oName
            ret = 0
            mciSendString(cmd, ret, 0, 0)
        End If
        ' Volume is applied only after playback has started. MCI takes 0 to 1000, so the default
        ' of 1000 is full volume.
        cmd = "setaudio " & oName & " volume to " & vol
        ret = 0
        mciSendString(cmd, ret, 0, 0)
    End Sub

    Private Function GetFile(ByVal Id As Integer) As String
        Dim ret As String
        ret = ""
        ' Ids outside 1 to 21 match no Case, so no file path is built for them.
        Select Case Id
            Case 1
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\1.wav"
            Case 2
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\2.wav"
            Case 3
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\3.wav"
            Case 4
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\4.wav"
            Case 5
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\5.wav"
            Case 6
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\6.wav"
            Case 7
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\7.wav"
            Case 8
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\8.wav"
            Case 9
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\9.wav"
            Case 10
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\10.wav"
            Case 11
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\11.wav"
            Case 12
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\12.wav"
            Case 13
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\NodeOpen.wav"
            Case 14
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\NodeClose.wav"
            Case 15
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\CordSave.wav"
            Case 16
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\NoCords.wav"
            Case 17
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\JuncFull.wav"
            Case 18
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\NotEnof.wav"
            Case 19
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\Node1st.wav"
            Case 20
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\JuncMode.wav"
            Case 21
                ret = AppDomain.CurrentDomain.BaseDirectory & "\Sounds\LineMode.wav"
        End Select
        ' The path is wrapped in quotes so that spaces in the base directory do not split the Open
        ' command into separate words.
        ret = """" & ret & """"
        Return ret
    End Function


End Class
