Imports System.Reflection

''' <summary>
''' Drives the program's own form, My.Forms.Main, and reads the results back from the stand-in
''' game's memory.
''' </summary>
Public Class MainTests
    ' Character 1's and character 3's "Normal 1" mode addresses.
    Private Const Normal1 As Integer = 10650568, Char3Normal1 As Integer = 10651576

    Private Shared Function Shown() As Main
        ' Assigning Nothing to the My.Forms default instance disposes it, so the next access
        ' builds a fresh Main and no test sees state left by another.
        RE4MeleeTrainer.My.Forms.Main = Nothing
        RE4MeleeTrainer.My.Forms.Main.Show()
        Return RE4MeleeTrainer.My.Forms.Main
    End Function

    Private Shared Sub Raise(target As Object, method As String)
        ' The protected On... method is invoked by reflection with EventArgs.Empty, which fires
        ' the event's handlers as if the timer had ticked or the user had scrolled.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Private Shared Function ModePanels(Form As Main) As Panel()
        ' Panels come back in Controls order, and the tests index them 0 to 7 in the same order as
        ' Headings and the Camera array.
        Return Form.PanelCamera.Controls.OfType(Of Panel)().ToArray()
    End Function

    <Fact>
    Public Sub LoadsEightModesForFourCharacters()
        Dim Form = Shown()
        Dim Panels = ModePanels(Form)
        Dim Headings = {"Normal 1:", "Normal 2 (dynamic values):", "Aiming 1:", "Aiming 2:", "Aiming 3:", "Aiming 4:", "Normal w/ Ashley:", "Aiming w/ Ashley:"}
        Assert.Equal(8, Panels.Length)
        For i = 0 To 7
            Assert.Contains(Headings(i), Panels(i).Controls.OfType(Of Label)().Select(Function(l) l.Text))
        Next
        ' Eight distinct locations means no two mode panels were laid out on top of each other.
        Assert.Equal(8, Panels.Select(Function(p) p.Location).Distinct().Count())
        Assert.Equal({"Character 1", "Character 2", "Character 3", "Character 4"}, Form.ComboCameraCharacter.Items.Cast(Of String)())
        Assert.Equal(0, Form.ComboCameraCharacter.SelectedIndex)

        ' CharCamera is a private field, so it is read by reflection; one CharacterCamera per
        ' combo entry.
        Dim CharCamera = CType(GetType(Main).GetField("CharCamera", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), CharacterCamera())
        Assert.Equal({Normal1, 10652248, 10644856, 10645192, 10645528, 10645864, 10650904, 10646200}, CharCamera(0).Camera.Select(Function(c) c.Address))
        ' "Aiming 4" exists for characters 1 and 2 only.
        Assert.Equal(10647544, CharCamera(1).Camera(5).Address)
        ' Character 3 keeps the slot but with Address 0, marking the mode as absent.
        Assert.Equal(0, CharCamera(2).Camera(5).Address)
    End Sub

    <Fact>
    Public Sub TickShowsTheGamesValues()
        Using Game As New StandInGame
            ' Offsets from a mode's address, as the assertions below check: 0 distance, -4
            ' vertical, -8 horizontal, +32/+28/+24 angles 1 to 3, +44 FOV.
            Game.Poke(Normal1, -1190)
            Game.Poke(Normal1 - 4, 1765)
            Game.Poke(Normal1 - 8, -500)
            Game.Poke(Normal1 + 32, 7000)
            Game.Poke(Normal1 + 28, 1340)
            Game.Poke(Normal1 + 24, -200)
            Game.Poke(Normal1 + 44, 50)
            Game.Poke(10644856, -615) ' Aiming 1
            For i = 0 To 5
                ' Each current-value slot gets i+1, so 1 to 6 show which slot fed which box, from
                ' distance to angle 3.
                Game.Poke(&H4F6E30 - {0, 4, 8, 20, 24, 28}(i), i + 1)
            Next
            ' The form is created after the pokes, and StandInGame's constructor has already
            ' waited past Memory's one-second lookup cache.
            Dim Form = Shown()
            Raise(Form.TmrCamera, "OnTick")

            Assert.Equal({"-1190", "1765", "-500", "7000", "1340", "-200", "50"},
                         {Form.TxtCameraDistance.Text, Form.TxtCameraVertical.Text, Form.TxtCameraHorizontal.Text,
                          Form.TxtCameraAngle1.Text, Form.TxtCameraAngle2.Text, Form.TxtCameraAngle3.Text, Form.TxtCameraFOV.Text})
            Assert.Equal(-1190, Form.TkCameraDistance.Value)
            ' A value beyond the limit widens the slider.
            Assert.Equal(7000, Form.TkCameraAngle1.Value)
            ' 7000 lies beyond the slider's limit, so Maximum is raised to exactly the value read.
            Assert.Equal(7000, Form.TkCameraAngle1.Maximum)
            ' Panel 2 is "Aiming 1"; its first TextBox holds the distance.
            Assert.Equal("-615", ModePanels(Form)(2).Controls.OfType(Of TextBox)().First().Text)
            Assert.Equal({"1", "2", "3", "4", "5", "6"},
                         {Form.TxtCurrentDistance.Text, Form.TxtCurrentVertical.Text, Form.TxtCurrentHorizontal.Text,
                          Form.TxtCurrentAngle1.Text, Form.TxtCurrentAngle2.Text, Form.TxtCurrentAngle3.Text})
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheGameShowsZerosUntilItStarts()
        ' With no game process, every read leaves its value untouched, so boxes show the initial 0
        ' and the edits below must not fail.
        Dim Form = Shown()
        Raise(Form.TmrCamera, "OnTick")
        Assert.Equal("0", Form.TxtCurrentDistance.Text)
        Assert.Equal("0", Form.TxtCameraDistance.Text)
        Form.TxtCameraDistance.Focus()
        Form.TxtCameraDistance.Text = "5"
        Form.BtnDefault.PerformClick()

        ' Starting the game takes over a second, so the cached process id expires and the next
        ' tick finds it.
        Using Game As New StandInGame
            Game.Poke(Normal1 - 4, 1765)
            Raise(Form.TmrCamera, "OnTick")
            Assert.Equal("1765", Form.TxtCameraVertical.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingIntoAModeBoxWritesThatField()
        Using Game As New StandInGame
            Game.Poke(Normal1, -1190)
            Dim Form = Shown()
            Raise(Form.TmrCamera, "OnTick")
            Form.TxtCameraVertical.Focus()
            Form.TxtCameraVertical.Text = "1234"
            Assert.Equal(1234, Game.Peek(Normal1 - 4))
            ' Only the vertical field was written; the distance poked earlier is unchanged.
            Assert.Equal(-1190, Game.Peek(Normal1))
            Form.TxtCameraVertical.Text = ""
            ' An empty box writes 0.
            Assert.Equal(0, Game.Peek(Normal1 - 4))

            ' The FOV box of "Aiming w/ Ashley", a copied row.
            Dim Fov = ModePanels(Form)(7).Controls.OfType(Of TextBox)().Last()
            Fov.Focus()
            Fov.Text = "45"
            ' 10646200 is character 1's "Aiming w/ Ashley" address, and +44 is its FOV.
            Assert.Equal(45, Game.Peek(10646200 + 44))
        End Using
    End Sub

    <Fact>
    Public Sub MovingASliderWritesThatField()
        Using Game As New StandInGame
            Dim Form = Shown()
            Form.TkCameraHorizontal.Value = -2500
            ' Setting Value in code raises ValueChanged, not Scroll, so Scroll is raised by hand.
            Raise(Form.TkCameraHorizontal, "OnScroll")
            Assert.Equal(-2500, Game.Peek(Normal1 - 8))
        End Using
    End Sub

    <Fact>
    Public Sub AnotherCharacterShowsAndEditsItsOwnModes()
        Using Game As New StandInGame
            Game.Poke(Char3Normal1, -1703)
            Dim Form = Shown()
            Form.ComboCameraCharacter.SelectedIndex = 2
            Raise(Form.TmrCamera, "OnTick")
            Assert.Equal("-1703", Form.TxtCameraDistance.Text)

            Form.TxtCameraDistance.Focus()
            Form.TxtCameraDistance.Text = "-1800"
            Assert.Equal(-1800, Game.Peek(Char3Normal1))
            ' Character 1's distance stays 0, so the write went only to the selected character.
            Assert.Equal(0, Game.Peek(Normal1))
        End Using
    End Sub

    <Fact>
    Public Sub DefaultWritesAndShowsTheSelectedCharactersDefaults()
        Using Game As New StandInGame
            Dim Form = Shown()
            Form.ComboCameraCharacter.SelectedIndex = 2
            Form.BtnDefault.PerformClick()
            Assert.Equal(-1703, Game.Peek(Char3Normal1))
            ' 10647880 + 672 is two 336-byte mode steps on, the spacing seen between character 1's
            ' aiming addresses.
            Assert.Equal(50, Game.Peek(10647880 + 672 + 44)) ' Aiming 3's FOV
            ' Character 3 has no "Aiming 4": the slot after its "Aiming 3" is character 4's "Aiming 1".
            Assert.Equal(0, Game.Peek(10648888))
            ' Default touched only character 3's modes.
            Assert.Equal(0, Game.Peek(Normal1))
            Assert.Equal("-1703", Form.TxtCameraDistance.Text)
        End Using
    End Sub
End Class
