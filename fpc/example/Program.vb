''' <summary>
''' Opens the foot pedal on the port named as the argument and writes a line per pedal event and
''' per error, until a line is entered or standard input ends.
''' </summary>
Module Program

    Private WithEvents Pedal As FootPedal

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: fpc.Example PORT")
            Return 1
        End If

        ' The pedal's timers are Windows Forms timers: they tick in this thread's message loop.
        Dim context As New WindowsFormsSynchronizationContext()
        Pedal = New FootPedal()
        Pedal.OpenPort(args(0))
        Dim reader As New Thread(Sub()
                                     Console.ReadLine()
                                     context.Post(Sub(state) Application.ExitThread(), Nothing)
                                 End Sub)
        reader.IsBackground = True
        reader.Start()
        Application.Run()
        Pedal.ClosePort()
        Return 0
    End Function

    Private Sub Pedal_CentralPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.CentralPedal
        Console.WriteLine("Central " & Status.ToString())
    End Sub

    Private Sub Pedal_LeftPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.LeftPedal
        Console.WriteLine("Left " & Status.ToString())
    End Sub

    Private Sub Pedal_RightPedal(ByVal Status As FootPedal.PedalStatus) Handles Pedal.RightPedal
        Console.WriteLine("Right " & Status.ToString())
    End Sub

    Private Sub Pedal_ErrorOccured(ByVal ex As Exception) Handles Pedal.ErrorOccured
        Console.WriteLine("Error: " & ex.Message)
    End Sub

End Module
