Partial Class FootPedal
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the designer
    'It can be modified using the designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrWaitForRightDown = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWaitForLeftUp = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWaitForCentralUp = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWaitForLeftDown = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWaitForCentralDown = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWaitForRightUp = New System.Windows.Forms.Timer(Me.components)
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
    End Sub
    Friend WithEvents tmrWaitForRightDown As System.Windows.Forms.Timer
    Friend WithEvents tmrWaitForLeftUp As System.Windows.Forms.Timer
    Friend WithEvents tmrWaitForCentralUp As System.Windows.Forms.Timer
    Friend WithEvents tmrWaitForLeftDown As System.Windows.Forms.Timer
    Friend WithEvents tmrWaitForCentralDown As System.Windows.Forms.Timer
    Friend WithEvents tmrWaitForRightUp As System.Windows.Forms.Timer
    Friend WithEvents SP As System.IO.Ports.SerialPort

End Class
