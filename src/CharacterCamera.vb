''' <summary>
''' One character's camera modes. Camera(i) is the mode that CameraCtrl(i) shows.
''' </summary>
Public Structure CharacterCamera
    Public Camera() As CameraMode
End Structure

''' <summary>
''' One camera mode: where it lies in game memory, the values last read or set, and its defaults.
''' An Address of 0 means the mode doesn't exist for that character.
''' </summary>
Public Structure CameraMode
    Public Address As Integer
    Public Distance As Single
    Public Vertical As Single
    Public Horizontal As Single
    Public Angle1 As Single
    Public Angle2 As Single
    Public Angle3 As Single
    Public FOV As Single
    Public DefaultDistance As Single
    Public DefaultVertical As Single
    Public DefaultHorizontal As Single
    Public DefaultAngle1 As Single
    Public DefaultAngle2 As Single
    Public DefaultAngle3 As Single
    Public DefaultFOV As Single
End Structure
