''' <summary>
''' Holds no camera values of its own. Each handler passes the changed control to Main, so the
''' mapping from control to camera setting lives there. Adding a setting needs a field and a
''' matching handler here.
''' </summary>
Public Class CameraControl
    ''' <summary>
    ''' PanelCtrl and the labels have no event wiring. The sliders and text boxes are WithEvents, so
    ''' the Handles clauses below attach to whatever control is assigned to each field.
    ''' </summary>
    Public PanelCtrl As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each slider pairs by name with one text box and one label, e.g. TkDistance with TxtDistance
    ''' and LblDistance.
    ''' </summary>
    Public WithEvents TkDistance As System.Windows.Forms.TrackBar
    Public WithEvents TkVertical As System.Windows.Forms.TrackBar
    Public WithEvents TkHorizontal As System.Windows.Forms.TrackBar
    Public WithEvents TkAngle1 As System.Windows.Forms.TrackBar
    Public WithEvents TkAngle2 As System.Windows.Forms.TrackBar
    Public WithEvents TkAngle3 As System.Windows.Forms.TrackBar
    Public WithEvents TkFOV As System.Windows.Forms.TrackBar
    Public WithEvents TxtDistance As System.Windows.Forms.TextBox
    Public WithEvents TxtVertical As System.Windows.Forms.TextBox
    Public WithEvents TxtHorizontal As System.Windows.Forms.TextBox
    Public WithEvents TxtAngle1 As System.Windows.Forms.TextBox
    Public WithEvents TxtAngle2 As System.Windows.Forms.TextBox
    Public WithEvents TxtAngle3 As System.Windows.Forms.TextBox
    Public WithEvents TxtFOV As System.Windows.Forms.TextBox
    Public LblType As System.Windows.Forms.Label
    Public LblDistance As System.Windows.Forms.Label
    Public LblVertical As System.Windows.Forms.Label
    Public LblHorizontal As System.Windows.Forms.Label
    Public LblAngle1 As System.Windows.Forms.Label
    Public LblAngle2 As System.Windows.Forms.Label
    Public LblAngle3 As System.Windows.Forms.Label
    Public LblFOV As System.Windows.Forms.Label

    ''' <summary>
    ''' Scroll is raised by mouse or keyboard moves, not when code sets Value, so setting a slider
    ''' in code never re-enters this handler.
    ''' </summary>
    Private Sub TkDistance_Scroll(sender As Object, e As EventArgs) Handles TkDistance.Scroll
        ' Passing the slider itself, not its Value, lets Main both read the value and tell which
        ' setting moved.
        Main.UpdateCameraFromTrackBar(Me.TkDistance)
    End Sub

    Private Sub TkVertical_Scroll(sender As Object, e As EventArgs) Handles TkVertical.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkVertical)
    End Sub

    Private Sub TkHorizontal_Scroll(sender As Object, e As EventArgs) Handles TkHorizontal.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkHorizontal)
    End Sub

    Private Sub TkAngle1_Scroll(sender As Object, e As EventArgs) Handles TkAngle1.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkAngle1)
    End Sub

    Private Sub TkAngle2_Scroll(sender As Object, e As EventArgs) Handles TkAngle2.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkAngle2)
    End Sub

    Private Sub TkAngle3_Scroll(sender As Object, e As EventArgs) Handles TkAngle3.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkAngle3)
    End Sub

    Private Sub TkFOV_Scroll(sender As Object, e As EventArgs) Handles TkFOV.Scroll
        Main.UpdateCameraFromTrackBar(Me.TkFOV)
    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke and every code assignment to Text, so Main also
    ''' receives partial input such as an empty box or a lone minus sign.
    ''' </summary>
    Private Sub TxtDistance_TextChanged(sender As Object, e As EventArgs) Handles TxtDistance.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtDistance)
    End Sub

    Private Sub TxtVertical_TextChanged(sender As Object, e As EventArgs) Handles TxtVertical.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtVertical)
    End Sub

    Private Sub TxtHorizontal_TextChanged(sender As Object, e As EventArgs) Handles TxtHorizontal.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtHorizontal)
    End Sub

    Private Sub TxtAngle1_TextChanged(sender As Object, e As EventArgs) Handles TxtAngle1.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtAngle1)
    End Sub

    Private Sub TxtAngle2_TextChanged(sender As Object, e As EventArgs) Handles TxtAngle2.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtAngle2)
    End Sub

    Private Sub TxtAngle3_TextChanged(sender As Object, e As EventArgs) Handles TxtAngle3.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtAngle3)
    End Sub

    Private Sub TxtFOV_TextChanged(sender As Object, e As EventArgs) Handles TxtFOV.TextChanged
        Main.UpdateCameraFromTextBox(Me.TxtFOV)
    End Sub
End Class
