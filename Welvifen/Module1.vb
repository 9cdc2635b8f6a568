Module Module1
    ''' <summary>
    ''' These have no type, so they are Object.
    ''' </summary>
    Public OldNetX, OldX, NetX, NetY, OldY, OldNetY, OldNetBX, NetBX, NetBY, OldNetBY, myCuRy, MyY, MyX, myCuRx
    Public Structure JOYINFO
        Dim wXpos As Long  'Position X actuelle du joystick
        Dim wYpos As Long  'Position Y actuelle du joystick
        Dim wZpos As Long  'Valeur de Hauteur du joystick (si vous en avez un alors !)
        Dim wButtons As Long   'Contient l'état actuel de tout les bouton du joystik
    End Structure
    ''' <summary>
    ''' Field order and sizes must match winmm's JOYINFOEX. There are 13 Integer fields, 13 × 4 = 52
    ''' bytes, and dwSize must hold 52 before calling joyGetPosEx.
    ''' </summary>
    Public Structure JOYINFOEX
        Dim dwSize As Integer ' size, in bytes, of this structure
        ''' <summary>
        ''' Only the members whose JOY_RETURN flag is set here are filled in.
        ''' </summary>
        Dim dwFlags As Integer ' flags indicating valid members and so forth
        Dim dwXpos As Integer ' X position
        Dim dwYpos As Integer ' Y position
        Dim dwZpos As Integer ' Z position


        Dim dwRpos As Integer ' rudder/4th axis position


        Dim dwUpos As Integer ' 5th axis position
        Dim dwVpos As Integer ' 6th axis position
        Dim dwButtons As Integer ' button states
        Dim dwButtonNumber As Integer ' current button number pressed
        Dim dwPOV As Integer ' point of view state
        Dim dwReserved1 As Integer ' reserved for communication between winmm & driver
        Dim dwReserved2 As Integer ' reserved for future expansion
    End Structure
    Public Structure buttons
        Dim A As Boolean
        Dim B As Boolean
        Dim C As Boolean
        Dim D As Boolean
    End Structure
    Public buttons_Renamed As buttons

    ''' <summary>
    ''' These are the uJoyID values for the first and second joystick.
    ''' </summary>
    Public Const JOYSTICKID1 As Short = 0
    Public Const JOYSTICKID2 As Short = 1
    Private nokeyLastY, nokeyLastX As Boolean
    ' Déclaration API
    Public Declare Function joyGetPosEx Lib "winmm.dll" (ByVal uJoyID As Integer, ByRef pji As JOYINFOEX) As Integer

    ' Déclaration API (Pour détecter directement le déplacement de la manette)
    Public Declare Function joyReleaseCapture Lib "winmm.dll" (ByVal id As Integer) As Integer
    ''' <summary>
    ''' uPeriod is the polling interval in milliseconds. A nonzero bChanged sends messages only when
    ''' the position changes.
    ''' </summary>
    Public Declare Function joySetCapture Lib "winmm.dll" (ByVal hWnd As Integer, ByVal uID As Integer, ByVal uPeriod As Integer, ByVal bChanged As Integer) As Integer
    ''' <summary>
    ''' This changes a display counter rather than setting a state. The cursor is visible while the
    ''' counter is zero or more, so each hide needs a matching show.
    ''' </summary>
    Public Declare Function ShowCursor Lib "user32" (ByVal bShow As Integer) As Integer
    ' Variable de type JOYINFOEX
    Public myJoy As JOYINFOEX
    ' Déclaration de Structure LastDirection
    Structure going
        Dim Xhu As Short
        Dim Yhu As Short
        Dim lastX As Integer
        Dim lastY As Integer
    End Structure

    ' Declaration de Structure Max/min
    Structure maxmin
        Dim Xtp As Integer
        Dim Xbt As Integer
        Dim Ytp As Integer
        Dim Ybt As Integer
        Dim Yct As Integer
        Dim Xct As Integer
    End Structure

    Public going_Renamed As going

    Public maxmin_Renamed As maxmin


    Public Const SQUARE_WID As Short = 20
    Public Const SQUARE_HGT As Short = 20
    Public Const JumpHeight As Short = 4

    Public R, C As Short
    Public totalY, totalX As Decimal
    '=================================================
    'Constant used to determine Which direction
    'the Pov Is Pressed.Do not change any of these
    '=================================================
    'The Pov is Not Pressed
    Public Const JOY_POVCENTERED As Short = -1
    'Pov Forward Is Pressed
    Public Const JOY_POVFORWARD As Short = 0
    'Pov Right Is Pressed
    Public Const JOY_POVRIGHT As Short = 9000
    'Pov Left Is Pressed
    Public Const JOY_POVLEFT As Short = 27000
    '=================================================
    'Constants Used to set up the JoyInfoEx structure.
    'Do Not Change Any Of These!
    '=================================================
    'ReturnX includes in dwFlags means Us
    'the dwXpos value in our structure
    Public Const JOY_RETURNX As Integer = &H1
    'ReturnY includes in dwFlags means Us
    'the dwYpos value in our structure
    Public Const JOY_RETURNY As Integer = &H2
    'ReturnZ includes in dwFlags means Us
    'the dwZpos value in our structure
    Public Const JOY_RETURNZ As Integer = &H4
    'ReturnR includes in dwFlags means Us
    'the dwRpos value in our structure
    Public Const JOY_RETURNR As Integer = &H8
    'ReturnU includes in dwFlags means Us
    'the dwUpos value in our structure
    Public Const JOY_RETURNU As Short = &H10S
    'ReturnV includes in dwFlags means Us
    'the dwVpos value in our structure
    Public Const JOY_RETURNV As Short = &H20S
    'ReturnPOV includes in dwFlags means Us
    'the dwPOV value in our structure
    Public Const JOY_RETURNPOV As Integer = &H40
    'ReturnButtons includes in dwFlags means Us
    'the dwButtons &  dwButtonNumber value in our structure
    Public Const JOY_RETURNBUTTONS As Integer = &H80
    'ReturnRawData includes in dwFlags means Us
    'the dwReserved1 value in our structure
    Public Const JOY_RETURNRAWDATA As Integer = &H100
    'ReturnPOVCTS includes in dwFlags means Us
    'the dwPOV value in our structure
    Public Const JOY_RETURNPOVCTS As Integer = &H200
    'ReturnCentered includes in dwFlags means
    'That the joystick with a POV will always return a central position
    'when the PoV is Not held in any way.
    'Do not use this at the same time as ReturnRawData.
    Public Const JOY_RETURNCENTERED As Integer = &H400
    'UseDeadZone includes in dwFlags means
    'Use the dwDeadZone&  dwSaturation value for
    'reporting purposes.
    Public Const JOY_USEDEADZONE As Integer = &H800
    'ReturnAll includes in dwFlags means that
    'the dwSize value returns every available bit of information
    'in our structure.
    Public Const JOY_RETURNALL As Integer = (JOY_RETURNX Or JOY_RETURNY Or JOY_RETURNZ Or JOY_RETURNR Or JOY_RETURNU Or JOY_RETURNV Or JOY_RETURNPOV Or JOY_RETURNBUTTONS)
    '=================================================
    'Constants Used to Calibrate the x&y axis
    'Do Not Change Any Of These!
    '=================================================
    Public Const JOY_CAL_READALWAYS As Integer = &H10000
    ''' <summary>
    ''' The calibration flags are single bits from &amp;H10000 upward. This one sits between ZONLY
    ''' (&amp;H1000000) and UONLY (&amp;H4000000), so each bit is used only once.
    ''' </summary>
    Public Const JOY_CAL_READRONLY As Integer = &H2000000
    Public Const JOY_CAL_READ3 As Integer = &H40000
    Public Const JOY_CAL_READ4 As Integer = &H80000
    Public Const JOY_CAL_READXONLY As Integer = &H100000
    Public Const JOY_CAL_READYONLY As Integer = &H200000
    Public Const JOY_CAL_READ5 As Integer = &H400000
    Public Const JOY_CAL_READ6 As Integer = &H800000
    Public Const JOY_CAL_READZONLY As Integer = &H1000000
    Public Const JOY_CAL_READUONLY As Integer = &H4000000
    Public Const JOY_CAL_READVONLY As Integer = &H8000000


End Module
