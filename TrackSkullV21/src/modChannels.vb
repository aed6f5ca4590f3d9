''' <summary>
''' The puppet channels on dlgPuppetOptions' controls: 0-2 X, Y, Z; 3-5 JS1-JS3; 6-8 JSB1-JSB3; 9 PWR;
''' 10 BS; 11 EYE; 12 HSync. pValue: 0 the eye brightness, 1 the LOR unit. Where the dialog has no control
''' for a slot, a plain control of the same kind that is not shown stands there. A button channel's
''' default starts at 0, so that on connect it goes to its minimum, where it rests.
''' </summary>
Module modChannels
    Private ReadOnly unusedServo As New NumericUpDown
    Private ReadOnly unusedMin() As TextBox = {New TextBox, New TextBox, New TextBox, New TextBox}
    Private ReadOnly unusedMax() As TextBox = {New TextBox, New TextBox, New TextBox, New TextBox}
    Private ReadOnly unusedDefault() As TextBox = {New TextBox With {.Text = "0"}, New TextBox With {.Text = "0"}, New TextBox With {.Text = "0"}, New TextBox, New TextBox, New TextBox, New TextBox}
    Private ReadOnly unusedReverse() As CheckBox = {New CheckBox, New CheckBox, New CheckBox, New CheckBox, New CheckBox, New CheckBox, New CheckBox}

    Public ReadOnly Property pEnable() As CheckBox()
        Get
            With dlgPuppetOptions
                Return {.chkEnX, .chkEnY, .chkEnZ, .chkEnJS1, .chkEnJS2, .chkEnJS3, .chkEnJSB1, .chkEnJSB2, .chkEnJSB3, .chkEnPWR, .chkEnBS, .chkEYE, .chkEnHSync}
            End With
        End Get
    End Property

    Public ReadOnly Property pServo() As NumericUpDown()
        Get
            With dlgPuppetOptions
                Return {.numX, .numY, .numZ, .numJS1, .numJS2, .numJS3, .numJSB1, .numJSB2, .numJSB3, .numPWR, .numBS, .numEye, unusedServo}
            End With
        End Get
    End Property

    Public ReadOnly Property pMin() As TextBox()
        Get
            With dlgPuppetOptions
                Return {.txtMinX, .txtMinY, .txtMinZ, .txtMinJS1, .txtMinJS2, .txtMinJS3, .txtMinJSB1, .txtMinJSB2, .txtMinJSB3, unusedMin(0), unusedMin(1), unusedMin(2), unusedMin(3)}
            End With
        End Get
    End Property

    Public ReadOnly Property pMax() As TextBox()
        Get
            With dlgPuppetOptions
                Return {.txtMaxX, .txtMaxY, .txtMaxZ, .txtMaxJS1, .txtMaxJS2, .txtMaxJS3, .txtMaxJSB1, .txtMaxJSB2, .txtMaxJSB3, unusedMax(0), unusedMax(1), unusedMax(2), unusedMax(3)}
            End With
        End Get
    End Property

    Public ReadOnly Property pDefault() As TextBox()
        Get
            With dlgPuppetOptions
                Return {.txtDfltX, .txtDfltY, .txtDfltZ, .txtDfltJS1, .txtDfltJS2, .txtDfltJS3, unusedDefault(0), unusedDefault(1), unusedDefault(2), unusedDefault(3), unusedDefault(4), unusedDefault(5), unusedDefault(6)}
            End With
        End Get
    End Property

    Public ReadOnly Property pReverse() As CheckBox()
        Get
            With dlgPuppetOptions
                Return {.chkRevX, .chkRevY, .chkRevZ, .chkRevJS1, .chkRevJS2, .chkRevJS3, unusedReverse(0), unusedReverse(1), unusedReverse(2), unusedReverse(3), unusedReverse(4), unusedReverse(5), unusedReverse(6)}
            End With
        End Get
    End Property

    Public ReadOnly Property pValue() As NumericUpDown()
        Get
            With dlgPuppetOptions
                Return {.numEyeVal, .numLORUnit}
            End With
        End Get
    End Property
End Module
