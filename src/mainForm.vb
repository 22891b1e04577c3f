' Jogs the X and Y axes of a Galil motion controller from the arrow keys or from four arrow
' pictures. Key and mouse handlers only record which directions are held in the Keys array. Each
' Timer1 tick reads that array, ramps each axis velocity up or down, shows it and sends it as a JG
' command. Begin jog must be clicked for those speeds to move the motors, and stop jog halts both
' axes.
Imports Galil

Public Class mainForm
    ''' <summary>
    ''' Held state per key value, indexes 0 to 255; the arrow entries are written by both the
    ''' keyboard and the mouse handlers, so either source can start or end a hold.
    ''' </summary>
    Private Keys(255) As Boolean 'TRue or False
    Public Enum KeyCodes
        left = 37
        right = 39
        up = 38
        down = 40
    End Enum
    ''' <summary>
    ''' While a direction is held, velocity changes by acceleration each tick; when it is released,
    ''' velocity changes by deceleration each tick; velocity_MAX only limits growth.
    ''' </summary>
    Public Structure axis_componets
        Dim velocity As Integer
        Dim velocity_MAX As Integer
        Dim acceleration As Integer
        Dim deceleration As Integer
    End Structure
    ''' <summary>
    ''' Nothing leaves every field zero until Load fills them in.
    ''' </summary>
    Public X As axis_componets = Nothing
    Public Y As axis_componets = Nothing
    Private WithEvents g As New Galil.Galil

    Private Sub mainForm_Load() Handles MyBase.Load
        g.address = ""
        ' The form title shows whatever string connection() returns.
        Me.Text = g.connection()
        X.velocity = 0
        Y.velocity = 0
        X.velocity_MAX = 10000
        Y.velocity_MAX = 10000
        X.acceleration = 400
        Y.acceleration = 400
        X.deceleration = 800
        Y.deceleration = 800
        ' The up arrow is left as it is, and the other three are turned 180, 90 and 270 degrees
        ' from it.
        down_arrow.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
        right_arrow.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        left_arrow.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Timer1.Start()
    End Sub

    Private Sub stop_jog_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles stop_jog.PreviewKeyDown
        Select Case e.KeyCode
            Case KeyCodes.down, KeyCodes.up, KeyCodes.left, KeyCodes.right
                ' Marking the arrows as input keys stops the focused button from using them to
                ' move focus, so they reach the key handlers.
                e.IsInputKey = True
        End Select
    End Sub

    Private Sub begin_jog_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles begin_jog.PreviewKeyDown
        Select Case e.KeyCode
            Case KeyCodes.down, KeyCodes.up, KeyCodes.left, KeyCodes.right
                e.IsInputKey = True
        End Select
    End Sub

    Private Sub mainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Keys(e.KeyValue) = True
    End Sub

    Private Sub mainForm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Keys(e.KeyValue) = False
    End Sub

    ' A key or mouse button released in another window sends no KeyUp or MouseUp here, so losing the focus ends every hold.
    Private Sub mainForm_Deactivate() Handles MyBase.Deactivate
        Array.Clear(Keys, 0, Keys.Length)
    End Sub

    Private Sub begin_jog_Click() Handles begin_jog.Click
        ' SH enables the servos on both axes, then BG starts the jog at the speeds the timer keeps
        ' sending.
        g.command("SH XY")
        g.command("BG XY")
    End Sub

    Private Sub stop_jog_Click() Handles stop_jog.Click
        g.command("ST XY")
    End Sub

    Private Sub up_arrow_MouseDown() Handles up_arrow.MouseDown
        Keys(KeyCodes.up) = True
    End Sub
    Private Sub down_arrow_MouseDown() Handles down_arrow.MouseDown
        Keys(KeyCodes.down) = True
    End Sub
    Private Sub left_arrow_MouseDown() Handles left_arrow.MouseDown
        Keys(KeyCodes.left) = True
    End Sub
    Private Sub right_arrow_MouseDown() Handles right_arrow.MouseDown
        Keys(KeyCodes.right) = True
    End Sub
    Private Sub up_arrow_MouseUp() Handles up_arrow.MouseUp
        Keys(KeyCodes.up) = False
    End Sub
    Private Sub down_arrow_MouseUp() Handles down_arrow.MouseUp
        Keys(KeyCodes.down) = False
    End Sub
    Private Sub left_arrow_MouseUp() Handles left_arrow.MouseUp
        Keys(KeyCodes.left) = False
    End Sub
    Private Sub right_arrow_MouseUp() Handles right_arrow.MouseUp
        Keys(KeyCodes.right) = False
    End Sub

    Private Sub Timer1_Tick() Handles Timer1.Tick
        ' The limit is checked before adding, so 9800 < 10000 still steps to 10200 and growth
        ' stops there. Holding left and right together adds and subtracts, a net change of zero.
        If (Math.Abs(X.velocity) < X.velocity_MAX) Then
            If Keys(KeyCodes.right) Then
                X.velocity += X.acceleration
            End If
            If Keys(KeyCodes.left) Then
                X.velocity -= X.acceleration
            End If
        End If
        If (Math.Abs(Y.velocity) < Y.velocity_MAX) Then
            If Keys(KeyCodes.up) Then
                Y.velocity += Y.acceleration
            End If
            If Keys(KeyCodes.down) Then
                Y.velocity -= Y.acceleration
            End If
        End If

        ' True becomes -1 in arithmetic, so the sum is 0 only when neither key is held. Both held
        ' gives -2, so there is no braking.
        If (Keys(KeyCodes.left) + Keys(KeyCodes.right) = 0) Then
            ' Small speeds snap to zero so the step below cannot overshoot past zero: from 1200
            ' the ticks give 400, then 0.
            If (Math.Abs(X.velocity) < X.deceleration) Then
                X.velocity = 0
            End If
            If (X.velocity > 0) Then
                X.velocity -= X.deceleration
            ElseIf (X.velocity < 0) Then
                X.velocity += X.deceleration
            End If
        End If

        ' Y brakes by the same rule, using up and down.
        If (Keys(KeyCodes.up) + Keys(KeyCodes.down) = 0) Then
            If (Math.Abs(Y.velocity) < Y.deceleration) Then
                Y.velocity = 0
            End If
            If (Y.velocity > 0) Then
                Y.velocity -= Y.deceleration
            ElseIf (Y.velocity < 0) Then
                Y.velocity += Y.deceleration
            End If
        End If
        X_velocity_display.Text = X.velocity.ToString
        Y_velocity_display.Text = Y.velocity.ToString
        ' The speeds are sent on every tick, even when they have not changed.
        g.command("JG " + X.velocity.ToString + "," + Y.velocity.ToString)
    End Sub

End Class
