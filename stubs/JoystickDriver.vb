' Stand-in for the joystick driver: this machine has no joystick device, so it reports two
' pretend joysticks and reads no hardware.
Public Class JoystickDriver

    Public Shared Function GetJoystickNames() As String()
        Return New String() {"Pretend Joystick 1", "Pretend Joystick 2"}
    End Function

End Class
