Public Class dtpDropDown
    Inherits DateTimePicker

    'bug in datetimepicker, these dont fire when pressing F4, so we have to catch it in PreProcessMessage, thats only Date-values
    Public Event ShowDropDown(ByVal Show As Boolean)

    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case (m.Msg)
            ' Mouse down and double click are not passed to the base picker, so its own handling
            ' of them never runs.
            Case &H201, &H203
                'WM_ButtonDown, WM_ButtonDoubleClick
                RaiseEvent ShowDropDown(True)
            Case &H202
                'WM_ButtonUp
                MyBase.WndProc(m)
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Returning True marks F4 as handled, so the base picker never acts on it.
    ''' </summary>
    Public Overrides Function PreProcessMessage(ByRef msg As Message) As Boolean
        'capture F4 and disable the effect
        Const WM_KEYDOWN As Integer = &H100
        Select Case msg.Msg
            Case WM_KEYDOWN
                ' For key messages WParam holds the virtual key code.
                Select Case msg.WParam.ToInt32()
                    Case Keys.F4
                        RaiseEvent ShowDropDown(True)
                        Return True
                End Select
        End Select
        Return MyBase.PreProcessMessage(msg)
    End Function
End Class
