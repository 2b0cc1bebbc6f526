''' <summary>
''' Runs FootPedal on /dev/ptmx with the pedal stand-in (stubs/pedal/pedal.so) preloaded: the
''' stand-in reports the modem lines named in the file that PEDAL names.
''' </summary>
Public Class FootPedalTests
    Implements IDisposable

    ''' <summary>
    ''' Starts as an empty temp file; the tests write modem line names into it, such as "DSR" or "CD
    ''' CTS", and an empty file means no line is active.
    ''' </summary>
    Private ReadOnly PedalFile As String = Path.GetTempFileName()
    Private ReadOnly Events As New List(Of String)
    Private WithEvents Pedal As New FootPedal()

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test gets its own file through PEDAL.
        Environment.SetEnvironmentVariable("PEDAL", PedalFile)
    End Sub

    ''' <summary>
    ''' Runs after each test, since xUnit disposes each test instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Pedal.ClosePort()
        Pedal.Dispose()
        File.Delete(PedalFile)
    End Sub

    ' Pumps this thread's messages, where the pedal's timers tick, until the event has come or
    ' the time is up.
    Private Function Pump(ByVal expected As String, ByVal milliseconds As Integer) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        ' Application.DoEvents lets the timers tick in this loop, and the 10 ms sleep stops it
        ' from spinning. The final check also counts an event that came during the last pump.
        While Not Events.Contains(expected) AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return Events.Contains(expected)
    End Function

    <Theory>
    <InlineData("DSR", "Central")>
    <InlineData("CD", "Left")>
    <InlineData("CTS", "Right")>
    Public Sub PedalReportsDownThenUp(ByVal line As String, ByVal pedalName As String)
        ' LastErrorMessage is Nothing before any open and becomes "" after a successful one.
        Assert.Null(Pedal.LastErrorMessage)
        Pedal.OpenPort("/dev/ptmx")
        Assert.Equal("", Pedal.LastErrorMessage)

        File.WriteAllText(PedalFile, line)
        Assert.True(Pump(pedalName & " Down", 5000))
        File.WriteAllText(PedalFile, "")
        Assert.True(Pump(pedalName & " Up", 5000))
        ' Exactly two events must arrive, so holding the pedal must not repeat Down.
        Assert.Equal({pedalName & " Down", pedalName & " Up"}, Events)
    End Sub

    <Fact>
    Public Sub HeldPedalReportsDownAndNothingFollowsClose()
        ' The line is active before the port opens, so a pedal already held at open still reports
        ' Down.
        File.WriteAllText(PedalFile, "DSR")
        Pedal.OpenPort("/dev/ptmx")
        Assert.True(Pump("Central Down", 5000))

        Pedal.ClosePort()
        Assert.Equal("", Pedal.LastErrorMessage)
        File.WriteAllText(PedalFile, "CD CTS")
        ' No events may arrive after close, neither Central Up nor the Left and Right presses.
        Assert.False(Pump("Central Up", 500))
        Assert.Equal({"Central Down"}, Events)
    End Sub

    <Fact>
    Public Sub OpeningAMissingPortRaisesErrorOccured()
        Pedal.OpenPort("/dev/no-such-pedal")
        Assert.NotEqual("", Pedal.LastErrorMessage)
        ' A failed open raises exactly one ErrorOccured, and its message matches LastErrorMessage.
        Assert.Equal({"Error " & Pedal.LastErrorMessage}, Events)
    End Sub

    <Fact>
    Public Sub JoinsItsContainer()
        Using container As New System.ComponentModel.Container()
            Dim onForm As New FootPedal(container)
            Assert.Contains(onForm, container.Components.Cast(Of System.ComponentModel.IComponent)())
        End Using
    End Sub

    Private Sub Pedal_CentralPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.CentralPedal
        Events.Add("Central " & Status.ToString())
    End Sub

    Private Sub Pedal_LeftPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.LeftPedal
        Events.Add("Left " & Status.ToString())
    End Sub

    Private Sub Pedal_RightPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.RightPedal
        Events.Add("Right " & Status.ToString())
    End Sub

    Private Sub Pedal_ErrorOccured(ByVal ex As Exception) Handles Pedal.ErrorOccured
        Events.Add("Error " & ex.Message)
    End Sub

End Class
