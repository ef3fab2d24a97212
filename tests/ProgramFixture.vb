''' <summary>
''' Starts the program as its Main does (My.Application.Run) on a thread of its own, with Timer1
''' stopped so that the tests drive its ticks, and the stand-in game from stubs/ beside it.
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public Form As Form1
    Public Game As Process = StartGame()

    Public Sub New()
        Dim shown As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Form = Global.WindowsApplication1.My.MyProject.Forms.Form1
                                 AddHandler Form.Shown, Sub() shown.Set()
                                 Global.WindowsApplication1.My.MyProject.Application.Run(New String() {})
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        shown.WaitOne()
        Run(Sub() Form.Timer1.Enabled = False)
    End Sub

    Public Shared Function StartGame() As Process
        Dim stubs As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs")
        Return Process.Start(New ProcessStartInfo(IO.Path.Combine(stubs, "gta-vc")) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
    End Function

    Public Sub MoveTo(ByVal position As String)
        Game.StandardInput.WriteLine(position)
        Game.StandardOutput.ReadLine()
    End Sub

    ''' <summary>Runs on the program's thread, where its default Form1 lives.</summary>
    Public Sub Run(ByVal action As Action)
        Form.Invoke(action)
    End Sub

    ''' <summary>Holds the keys down on the X display for one tick of Timer1.</summary>
    Public Sub Press(ByVal ParamArray keys() As String)
        Hold(1, keys)
    End Sub

    ''' <summary>Holds the keys down for the given ticks of Timer1, then lets one tick pass with them up.</summary>
    Public Sub Hold(ByVal ticks As Integer, ByVal ParamArray keys() As String)
        Dim keyNames As String = String.Join(" ", keys)
        Output("xdotool", "keydown " & keyNames)
        Thread.Sleep(50)
        For tick As Integer = 1 To ticks
            Run(AddressOf TickTimer)
        Next
        Output("xdotool", "keyup " & keyNames)
        Thread.Sleep(50)
        Run(AddressOf TickTimer)
    End Sub

    Private Sub TickTimer()
        GetType(Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.Timer1, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Runs a tool of the X display (xdotool, xclip) and returns what it printed.</summary>
    Public Shared Function Output(ByVal command As String, ByVal arguments As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim printed As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return printed
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Game.Kill()
        Run(Sub() Form.Close())
    End Sub
End Class
