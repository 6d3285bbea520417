Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While True, UpdateCameraFromTextBox ignores every text change, so text filled in by code
    ''' during loading is never written into game memory.
    ''' </summary>
    Private IsLoading As Boolean

    'Camera Control
    Private CharCamera() As CharacterCamera
    ''' <summary>
    ''' Holds one set of controls per camera mode. Entry 0 wraps the designer-built controls, and
    ''' every other entry is a copy of them built in SetCameraCtrl. Entry i always edits Camera(i)
    ''' of the selected character.
    ''' </summary>
    Private CameraCtrl() As CameraControl

    ''' <summary>
    ''' These designer controls are the live row for camera mode 0. They are also the template whose
    ''' text, position, size and slider range the other modes' rows copy.
    ''' </summary>
    Friend WithEvents TkCameraDistance As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraDistance As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraDistance As System.Windows.Forms.Label
    Friend WithEvents TkCameraVertical As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraVertical As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraVertical As System.Windows.Forms.Label
    Friend WithEvents TkCameraHorizontal As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraHorizontal As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraHorizontal As System.Windows.Forms.Label
    Friend WithEvents LblCameraType As System.Windows.Forms.Label
    Friend WithEvents ComboCameraCharacter As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The TxtCurrent boxes show values read from fixed addresses by UpdateCameraReading, separate
    ''' from the per-mode rows. There is no current FOV box.
    ''' </summary>
    Friend WithEvents TxtCurrentDistance As System.Windows.Forms.TextBox
    Friend WithEvents TxtCurrentVertical As System.Windows.Forms.TextBox
    Friend WithEvents TxtCurrentHorizontal As System.Windows.Forms.TextBox
    Friend WithEvents PanelCamera As System.Windows.Forms.Panel
    Friend WithEvents PanelCameraCtrl As System.Windows.Forms.Panel
    Friend WithEvents TkCameraAngle2 As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraAngle2 As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraAngle2 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrentAngle1 As System.Windows.Forms.TextBox
    Friend WithEvents TkCameraAngle3 As System.Windows.Forms.TrackBar
    Friend WithEvents TkCameraAngle1 As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraAngle3 As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraAngle3 As System.Windows.Forms.Label
    Friend WithEvents TxtCameraAngle1 As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraAngle1 As System.Windows.Forms.Label
    Friend WithEvents TkCameraFOV As System.Windows.Forms.TrackBar
    Friend WithEvents TxtCameraFOV As System.Windows.Forms.TextBox
    Friend WithEvents LblCameraFOV As System.Windows.Forms.Label
    Friend WithEvents TxtCurrentAngle3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCurrentAngle2 As System.Windows.Forms.TextBox

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsLoading = True
        ReDim CameraCtrl(7)
        ReDim CharCamera(3)
        SetCameraCtrl()
        ComboCameraCharacter.SelectedIndex = 0
        IsLoading = False
    End Sub

    ''' <summary>
    ''' Keeps the window showing the game's values, a few times a second.
    ''' </summary>
    Private Sub TmrCamera_Tick(sender As Object, e As EventArgs) Handles TmrCamera.Tick
        ReadCamera()
        UpdateCameraReading()
    End Sub

    ''' <summary>
    ''' Copies the selected character's defaults into the values of all its modes, then writes and
    ''' shows them.
    ''' </summary>
    Private Sub BtnDefault_Click(sender As Object, e As EventArgs) Handles BtnDefault.Click
        Dim i As Integer
        For i = 0 To UBound(CharCamera(ComboCameraCharacter.SelectedIndex).Camera)
            With CharCamera(ComboCameraCharacter.SelectedIndex).Camera(i)
                .Distance = .DefaultDistance
                .Vertical = .DefaultVertical
                .Horizontal = .DefaultHorizontal
                .Angle1 = .DefaultAngle1
                .Angle2 = .DefaultAngle2
                .Angle3 = .DefaultAngle3
                .FOV = .DefaultFOV
            End With
        Next
        SetCamera()
        UpdateCameraReading()
    End Sub

    ''' <summary>
    ''' Builds the UI row for every camera mode and fills each character's Camera array with its
    ''' memory address and default values. CameraCtrl and CharCamera must already be sized.
    ''' UBound(CameraCtrl) can be at most 7, to match the 8 columns of the default tables.
    ''' UBound(CharCamera) can be at most 3, to match the 4 rows and the two address arrays.
    ''' </summary>
    Public Sub SetCameraCtrl()

        ' Both address arrays are indexed by character, with the same order as the rows of the
        ' default tables.
        Dim CharacterCameraAddress() As Integer = New Integer() {10650568, 10651240, 10651576, 10651912} 'Camera normal, per character
        Dim CharacterAimCameraAddress() As Integer = New Integer() {10644856, 10646536, 10647880, 10648888} 'Camera aiming, per character
        ' CamType(i) becomes the heading of the copied panel for mode i. Mode 0 keeps the designer
        ' label's own text.
        Dim CamType() As String = New String() {"Normal 1:", "Normal 2 (dynamic values):", "Aiming 1:", "Aiming 2:", "Aiming 3:", "Aiming 4:", "Normal w/ Ashley:", "Aiming w/ Ashley:"}

        ' Labels has one more entry than Tracks and Textboxes, because index 0 is the mode
        ' heading. The value controls must keep the order distance, vertical, horizontal, angle
        ' 1-3, FOV. The same order is used in the copy loops below and in UpdateCameraReading.
        Dim Labels() As Label = {LblCameraType, LblCameraDistance, LblCameraVertical, LblCameraHorizontal,
                                       LblCameraAngle1, LblCameraAngle2, LblCameraAngle3, LblCameraFOV}
        Dim Tracks() As TrackBar = {TkCameraDistance, TkCameraVertical, TkCameraHorizontal, TkCameraAngle1, TkCameraAngle2, TkCameraAngle3, TkCameraFOV}
        Dim Textboxes() As TextBox = {TxtCameraDistance, TxtCameraVertical, TxtCameraHorizontal, TxtCameraAngle1, TxtCameraAngle2, TxtCameraAngle3, TxtCameraFOV}

        'defaults per character (rows) and camera (columns)
        Dim CameraDefaultDistance(,) As Single = New Single(,) {
            {-1190, -1190, -615, -1140, -2760, -1000, -2685, -1455},
            {-1300, -1300, -900, -900, -900, -900, -2685, -1455},
            {-1703, -1703, -1018, -1400, -1152, 0, -2685, -1455},
            {-1588, -1588, -590, -590, -590, 0, -2685, -1455}}
        Dim CameraDefaultVertical(,) As Single = New Single(,) {
            {1765, 1765, 1715, 1618, 2300, 1800, 1690, 1710},
            {1700, 1700, 1500, 1500, 1500, 1600, 1690, 1710},
            {1215, 1215, 1850, 1590, 1605, 0, 1690, 1710},
            {1679, 1679, 1765, 1765, 1765, 0, 1690, 1710}}
        Dim CameraDefaultHorizontal(,) As Single = New Single(,) {
            {-500, -500, -470, -560, -400, -700, -785, -635},
            {-565, -565, -460, -460, -460, -460, -785, -635},
            {-643, -643, -630, -348, 240, 0, -785, -635},
            {-624, -624, -530, -530, -530, 0, -785, -635}}
        Dim CameraDefaultAngle1(,) As Single = New Single(,) {
            {1480, 1480, 1525, 1285, 1410, 1480, 1530, 1530},
            {1401, 1401, 1500, 1500, 1500, 1500, 1530, 1530},
            {1482, 1482, 1483, 1514, 1458, 0, 1530, 1530},
            {1485, 1485, 1480, 1480, 1480, 0, 1530, 1530}}
        Dim CameraDefaultAngle2(,) As Single = New Single(,) {
            {1340, 1340, 1345, 1338, 1210, 1440, 1310, 1510},
            {1242, 1242, 1380, 1380, 1380, 1480, 1310, 1510},
            {1345, 1345, 1340, 1061, 943, 0, 1310, 1510},
            {1340, 1340, 1340, 1340, 1340, 0, 1310, 1510}}
        Dim CameraDefaultAngle3(,) As Single = New Single(,) {
            {0, 0, -200, -370, 0, -65, 0, -155},
            {-25, -25, -150, -150, -150, -150, 0, -155},
            {-46, -46, -67, -13, 290, 0, 0, -155},
            {-49, -49, -65, -65, -65, 0, 0, -155}}
        Dim CameraDefaultFOV(,) As Single = New Single(,) {
            {50, 50, 45, 45, 45, 45, 50, 45},
            {50, 50, 45, 45, 45, 45, 50, 45},
            {50, 50, 45, 45, 50, 0, 50, 45},
            {50, 50, 45, 45, 45, 0, 50, 45}}

        'prepare
        Dim C As Integer, i As Integer, j2 As Integer
        ' Each entry must be created before its fields are assigned below.
        For i = 0 To UBound(CameraCtrl)
            CameraCtrl(i) = New CameraControl
        Next
        ' These arrays are only sized here. They are reassigned to the new controls of each copied
        ' mode inside the loop.
        Dim LblCam(UBound(Labels)) As Label
        Dim TrackCam(UBound(Tracks)) As TrackBar
        Dim TxtCam(UBound(Textboxes)) As TextBox

        With CameraCtrl(0)
            'making the variables point to the "original" controls
            .PanelCtrl = PanelCameraCtrl
            .LblType = LblCameraType
            .LblDistance = LblCameraDistance
            .LblVertical = LblCameraVertical
            .LblHorizontal = LblCameraHorizontal
            .LblAngle1 = LblCameraAngle1
            .LblAngle2 = LblCameraAngle2
            .LblAngle3 = LblCameraAngle3
            .LblFOV = LblCameraFOV
            .TkDistance = TkCameraDistance
            .TkVertical = TkCameraVertical
            .TkHorizontal = TkCameraHorizontal
            .TkAngle1 = TkCameraAngle1
            .TkAngle2 = TkCameraAngle2
            .TkAngle3 = TkCameraAngle3
            .TkFOV = TkCameraFOV
            .TxtDistance = TxtCameraDistance
            .TxtVertical = TxtCameraVertical
            .TxtHorizontal = TxtCameraHorizontal
            .TxtAngle1 = TxtCameraAngle1
            .TxtAngle2 = TxtCameraAngle2
            .TxtAngle3 = TxtCameraAngle3
            .TxtFOV = TxtCameraFOV
        End With

        'a control for each different camera
        For i = 1 To UBound(CameraCtrl)
            With CameraCtrl(i)
                .PanelCtrl = New Panel
                .LblType = New Label
                .LblDistance = New Label
                .LblVertical = New Label
                .LblHorizontal = New Label
                .LblAngle1 = New Label
                .LblAngle2 = New Label
                .LblAngle3 = New Label
                .LblFOV = New Label
                .TkDistance = New TrackBar
                .TkVertical = New TrackBar
                .TkHorizontal = New TrackBar
                .TkAngle1 = New TrackBar
                .TkAngle2 = New TrackBar
                .TkAngle3 = New TrackBar
                .TkFOV = New TrackBar
                .TxtDistance = New TextBox
                .TxtVertical = New TextBox
                .TxtHorizontal = New TextBox
                .TxtAngle1 = New TextBox
                .TxtAngle2 = New TextBox
                .TxtAngle3 = New TextBox
                .TxtFOV = New TextBox
                ' LblCam lines up one-to-one with Labels, so LblCam(j2) takes its settings from
                ' the matching designer label.
                LblCam = {.LblType, .LblDistance, .LblVertical, .LblHorizontal,
                                 .LblAngle1, .LblAngle2, .LblAngle3, .LblFOV}
                TrackCam = {.TkDistance, .TkVertical, .TkHorizontal, .TkAngle1, .TkAngle2, .TkAngle3, .TkFOV}
                TxtCam = {.TxtDistance, .TxtVertical, .TxtHorizontal, .TxtAngle1, .TxtAngle2, .TxtAngle3, .TxtFOV}

                'add to list
                Me.PanelCamera.Controls.Add(.PanelCtrl)

                'panel
                With .PanelCtrl
                    ' Starts at the template's position and then shifts, giving a two-column grid
                    ' with the template at the top left.
                    .Size = PanelCameraCtrl.Size
                    .Location = PanelCameraCtrl.Location
                    ' Multiplication binds tighter than integer division, so this is i \ 2 rows
                    ' down. For example, i=1 gives row 0, i=2 and 3 give row 1, and i=7 gives row
                    ' 3.
                    .Top += .Height * (1 * i \ 2)
                    .BorderStyle = PanelCameraCtrl.BorderStyle
                    ' Odd indexes move one panel width to the right. So i=1 sits beside the
                    ' template, and i=3 sits right of i=2.
                    If i Mod 2 = 1 Then
                        .Left += .Width
                    End If
                End With

                'labels
                For j2 = 0 To UBound(LblCam)
                    .PanelCtrl.Controls.Add(LblCam(j2))
                    With LblCam(j2)

                        ' Only the heading label (j2 = 0) gets the mode name. The other labels
                        ' repeat the template text.
                        .Text = IIf(j2 = 0, CamType(i), Labels(j2).Text)
                        .Location = Labels(j2).Location
                        .Font = Labels(j2).Font
                        .AutoSize = Labels(j2).AutoSize

                    End With
                Next

                'trackbars
                For j2 = 0 To UBound(TrackCam)
                    .PanelCtrl.Controls.Add(TrackCam(j2))
                    With TrackCam(j2)
                        ' Each copy takes the template's current range. UpdateCameraReading later
                        ' widens it to fit the values it reads.
                        .Maximum = Tracks(j2).Maximum
                        .Minimum = Tracks(j2).Minimum
                        .TickFrequency = Tracks(j2).TickFrequency
                        .LargeChange = Tracks(j2).LargeChange
                        .SmallChange = Tracks(j2).SmallChange
                        .Location = Tracks(j2).Location
                        .Size = Tracks(j2).Size
                        .BringToFront()
                    End With
                Next

                For j2 = 0 To UBound(TxtCam)
                    .PanelCtrl.Controls.Add(TxtCam(j2))
                    With TxtCam(j2)
                        ' The copied text box starts with whatever text the template shows at that
                        ' moment.
                        .Text = Textboxes(j2).Text
                        .Size = Textboxes(j2).Size
                        .Location = Textboxes(j2).Location
                    End With
                Next

            End With
        Next

        ' Each character gets one Camera entry per mode, so Camera(i) and CameraCtrl(i) refer to
        ' the same mode.
        For C = 0 To UBound(CharCamera)
            ReDim CharCamera(C).Camera(UBound(CameraCtrl))
            For i = 0 To UBound(CharCamera(C).Camera)
                With CharCamera(C).Camera(i)
                    Select Case i
                        Case 0 'normal 1
                            ' The normal camera has its own address per character.
                            .Address = CharacterCameraAddress(C)
                        Case 2, 3, 4, 5 'Aiming 1, 2, 3, 4
                            'the 4th aiming option doesn't exist for the last two characters
                            .Address = IIf((i = 5) And (C >= 2), 0, CharacterAimCameraAddress(C) + ((i - 2) * 336))
                        ' Modes 1, 6 and 7 use one shared address for all characters.
                        Case 1 'normal 2 (Dynamic)
                            .Address = 10652248
                        Case 6 'normal ashley
                            .Address = 10650904
                        Case 7 'aiming ashley
                            .Address = 10646200
                    End Select
                    ' The defaults are only stored here. Nothing in this method writes them to
                    ' memory or to the controls.
                    .DefaultDistance = CameraDefaultDistance(C, i)
                    .DefaultVertical = CameraDefaultVertical(C, i)
                    .DefaultHorizontal = CameraDefaultHorizontal(C, i)
                    .DefaultAngle1 = CameraDefaultAngle1(C, i)
                    .DefaultAngle2 = CameraDefaultAngle2(C, i)
                    .DefaultAngle3 = CameraDefaultAngle3(C, i)
                    .DefaultFOV = CameraDefaultFOV(C, i)
                End With
            Next
        Next

    End Sub

    ''' <summary>
    ''' Copies the game's values into every mode of every character, not just the selected one.
    ''' UpdateCameraReading shows these cached values, and SetCamera writes them back.
    ''' </summary>
    Public Sub ReadCamera()
        Dim C As Integer, i As Integer, x As Single

        For C = 0 To UBound(CharCamera)
            For i = 0 To UBound(CharCamera(C).Camera)
                With CharCamera(C).Camera(i)
                    ' A nonzero address counts as True, so modes with address 0 are skipped and
                    ' keep their previous cached values.
                    If .Address Then

                        ' x is reset before each read, so a value from the previous field cannot
                        ' carry into the next if a read leaves x untouched.
                        x = Nothing
                        ReadSingle(AppName, .Address, x)
                        .Distance = x
                        x = Nothing
                        ' The offsets place the fields around Address as follows: horizontal -8,
                        ' vertical -4, distance 0, angle 3 +24, angle 2 +28, angle 1 +32, FOV +44.
                        ' SetCamera uses the same offsets, so the two must change together.
                        ReadSingle(AppName, .Address - 4, x)
                        .Vertical = x
                        x = Nothing
                        ReadSingle(AppName, .Address - 8, x)
                        .Horizontal = x
                        x = Nothing
                        ReadSingle(AppName, .Address + 32, x)
                        .Angle1 = x
                        x = Nothing
                        ReadSingle(AppName, .Address + 28, x)
                        .Angle2 = x
                        x = Nothing
                        ReadSingle(AppName, .Address + 24, x)
                        .Angle3 = x
                        x = Nothing
                        ReadSingle(AppName, .Address + 44, x)
                        .FOV = x

                    End If
                End With
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the cached values of the selected character's modes into game memory. With no
    ''' arguments it writes every mode. With CameraIndex it writes only that mode. A CharIndex other
    ''' than the selected index writes nothing. A character must be selected in the combo box.
    ''' </summary>
    Public Sub SetCamera(Optional CameraIndex As Integer = -1, Optional CharIndex As Integer = -1)
        Dim A As Integer

        For A = 0 To UBound(CharCamera(ComboCameraCharacter.SelectedIndex).Camera)

            ' For example, SetCamera(3, sel) passes only when A=3, and SetCamera() passes for
            ' every A.
            If ((CharIndex = -1) Or (CharIndex = ComboCameraCharacter.SelectedIndex)) And ((CameraIndex = -1) Or (CameraIndex = A)) Then
                With CharCamera(ComboCameraCharacter.SelectedIndex).Camera(A)
                    ' Modes with address 0 are never written.
                    If Not (.Address = Nothing) Then
                        WriteSingle(AppName, .Address, .Distance)
                        WriteSingle(AppName, .Address - 4, .Vertical)
                        WriteSingle(AppName, .Address - 8, .Horizontal)
                        WriteSingle(AppName, .Address + 32, .Angle1)
                        WriteSingle(AppName, .Address + 28, .Angle2)
                        WriteSingle(AppName, .Address + 24, .Angle3)
                        WriteSingle(AppName, .Address + 44, .FOV)
                    End If
                End With
            End If

        Next
    End Sub

    ''' <summary>
    ''' Shows the live values in the "current" boxes, then pushes each cached mode value of the
    ''' selected character into its slider and text box. The values come from the last ReadCamera,
    ''' not from a fresh read.
    ''' </summary>
    Public Sub UpdateCameraReading()
        ' Slider limits are listed per field in the shared order: ±5000 for positions and angles,
        ' and ±130 for FOV.
        Dim TkCtrl() As TrackBar, TxtCtrl() As TextBox, TrackLimit() As Integer = New Integer() {5000, 5000, 5000, 5000, 5000, 5000, 130}
        Dim f() As Single, x As Single
        Dim i As Integer, C As Integer

        'show on menu
        ReadSingle(AppName, &H4F6E30, x)
        TxtCurrentDistance.Text = x
        ReadSingle(AppName, &H4F6E2C, x)
        TxtCurrentVertical.Text = x
        ReadSingle(AppName, &H4F6E28, x)
        TxtCurrentHorizontal.Text = x
        ReadSingle(AppName, &H4F6E1C, x)
        TxtCurrentAngle1.Text = x
        ReadSingle(AppName, &H4F6E18, x)
        TxtCurrentAngle2.Text = x
        ReadSingle(AppName, &H4F6E14, x)
        TxtCurrentAngle3.Text = x

        'update track
        If ComboCameraCharacter.SelectedIndex < 0 Then Exit Sub
        ' Mode i of the selected character is shown in control row i. CameraCtrl must have at
        ' least as many entries as Camera.
        For i = 0 To UBound(CharCamera(ComboCameraCharacter.SelectedIndex).Camera)

            With CameraCtrl(i)
                TkCtrl = {.TkDistance, .TkVertical, .TkHorizontal, .TkAngle1, .TkAngle2, .TkAngle3, .TkFOV}
                TxtCtrl = {.TxtDistance, .TxtVertical, .TxtHorizontal, .TxtAngle1, .TxtAngle2, .TxtAngle3, .TxtFOV}
            End With
            With CharCamera(ComboCameraCharacter.SelectedIndex).Camera(i)
                'handle singles in array
                f = New Single() {.Distance, .Vertical, .Horizontal,
                                        .Angle1, .Angle2, .Angle3, .FOV}
            End With

            ' f, TkCtrl, TxtCtrl and TrackLimit are indexed together, so their orders must match.
            For C = 0 To UBound(f)
                'higher values than the track limits would crash, so the limits are widened
                On Error Resume Next
                ' The range is recomputed on every call. It stretches to include the value and
                ' shrinks back to ±limit once the value is inside again. For example, distance
                ' -5600 gives a range of -5600..5000.
                TkCtrl(C).Maximum = Math.Max(TrackLimit(C), f(C))
                TkCtrl(C).Minimum = Math.Min(-TrackLimit(C), f(C))
                ' Controls with focus are left alone, so a slider being dragged or a box being
                ' typed in is not overwritten by the refresh.
                If Not TkCtrl(C).Focused Then TkCtrl(C).Value = f(C)
                If Not TxtCtrl(C).Focused Then TxtCtrl(C).Text = f(C)
                On Error GoTo 0
            Next

        Next

    End Sub

    'Unit used only for set methods
    Public Sub UpdateCameraFromTextBox(ByRef TxtCtrl As TextBox)

        If IsLoading Then Exit Sub
        If ComboCameraCharacter.SelectedIndex < 0 Then Exit Sub
        ' Only a box the user is editing gets through. Text set by UpdateCameraReading is never
        ' written back, because that method skips focused boxes.
        If Not TxtCtrl.Focused Then Exit Sub

        Dim A As Integer
        ' Checks every mode's row in field order and stops at the first match. A text box that
        ' belongs to no row changes nothing.
        For A = 0 To UBound(CharCamera(ComboCameraCharacter.SelectedIndex).Camera)
            With CharCamera(ComboCameraCharacter.SelectedIndex).Camera(A)
                If (CameraCtrl(A).TxtDistance Is TxtCtrl) Then
                    ' Val reads the leading number with "." as the decimal mark and returns 0 when
                    ' no number is found. For example, "12abc" gives 12, and an empty box gives 0,
                    ' which is then written to memory.
                    .Distance = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtVertical Is TxtCtrl) Then
                    .Vertical = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtHorizontal Is TxtCtrl) Then
                    .Horizontal = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtAngle1 Is TxtCtrl) Then
                    .Angle1 = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtAngle2 Is TxtCtrl) Then
                    .Angle2 = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtAngle3 Is TxtCtrl) Then
                    .Angle3 = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
                If (CameraCtrl(A).TxtFOV Is TxtCtrl) Then
                    .FOV = Val(TxtCtrl.Text)
                    SetCamera(A, ComboCameraCharacter.SelectedIndex)
                    Exit For
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Scroll comes only from the user, so every call is an edit: the slider's Value goes into its
    ''' field of the selected character's mode, which is then written.
    ''' </summary>
    Public Sub UpdateCameraFromTrackBar(ByRef TkCtrl As TrackBar)

        If ComboCameraCharacter.SelectedIndex < 0 Then Exit Sub

        Dim A As Integer
        For A = 0 To UBound(CharCamera(ComboCameraCharacter.SelectedIndex).Camera)
            With CharCamera(ComboCameraCharacter.SelectedIndex).Camera(A)
                If CameraCtrl(A).TkDistance Is TkCtrl Then
                    .Distance = TkCtrl.Value
                ElseIf CameraCtrl(A).TkVertical Is TkCtrl Then
                    .Vertical = TkCtrl.Value
                ElseIf CameraCtrl(A).TkHorizontal Is TkCtrl Then
                    .Horizontal = TkCtrl.Value
                ElseIf CameraCtrl(A).TkAngle1 Is TkCtrl Then
                    .Angle1 = TkCtrl.Value
                ElseIf CameraCtrl(A).TkAngle2 Is TkCtrl Then
                    .Angle2 = TkCtrl.Value
                ElseIf CameraCtrl(A).TkAngle3 Is TkCtrl Then
                    .Angle3 = TkCtrl.Value
                ElseIf CameraCtrl(A).TkFOV Is TkCtrl Then
                    .FOV = TkCtrl.Value
                Else
                    Continue For
                End If
                SetCamera(A, ComboCameraCharacter.SelectedIndex)
                Exit For
            End With
        Next

    End Sub

End Class
