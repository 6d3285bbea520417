<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelCamera = New System.Windows.Forms.Panel()
        Me.PanelCameraCtrl = New System.Windows.Forms.Panel()
        Me.LblCameraType = New System.Windows.Forms.Label()
        Me.LblCameraDistance = New System.Windows.Forms.Label()
        Me.TkCameraDistance = New System.Windows.Forms.TrackBar()
        Me.TxtCameraDistance = New System.Windows.Forms.TextBox()
        Me.LblCameraVertical = New System.Windows.Forms.Label()
        Me.TkCameraVertical = New System.Windows.Forms.TrackBar()
        Me.TxtCameraVertical = New System.Windows.Forms.TextBox()
        Me.LblCameraHorizontal = New System.Windows.Forms.Label()
        Me.TkCameraHorizontal = New System.Windows.Forms.TrackBar()
        Me.TxtCameraHorizontal = New System.Windows.Forms.TextBox()
        Me.LblCameraAngle1 = New System.Windows.Forms.Label()
        Me.TkCameraAngle1 = New System.Windows.Forms.TrackBar()
        Me.TxtCameraAngle1 = New System.Windows.Forms.TextBox()
        Me.LblCameraAngle2 = New System.Windows.Forms.Label()
        Me.TkCameraAngle2 = New System.Windows.Forms.TrackBar()
        Me.TxtCameraAngle2 = New System.Windows.Forms.TextBox()
        Me.LblCameraAngle3 = New System.Windows.Forms.Label()
        Me.TkCameraAngle3 = New System.Windows.Forms.TrackBar()
        Me.TxtCameraAngle3 = New System.Windows.Forms.TextBox()
        Me.LblCameraFOV = New System.Windows.Forms.Label()
        Me.TkCameraFOV = New System.Windows.Forms.TrackBar()
        Me.TxtCameraFOV = New System.Windows.Forms.TextBox()
        Me.ComboCameraCharacter = New System.Windows.Forms.ComboBox()
        Me.BtnDefault = New System.Windows.Forms.Button()
        Me.LblCurrent = New System.Windows.Forms.Label()
        Me.TxtCurrentDistance = New System.Windows.Forms.TextBox()
        Me.TxtCurrentVertical = New System.Windows.Forms.TextBox()
        Me.TxtCurrentHorizontal = New System.Windows.Forms.TextBox()
        Me.TxtCurrentAngle1 = New System.Windows.Forms.TextBox()
        Me.TxtCurrentAngle2 = New System.Windows.Forms.TextBox()
        Me.TxtCurrentAngle3 = New System.Windows.Forms.TextBox()
        Me.TmrCamera = New System.Windows.Forms.Timer(Me.components)
        Me.PanelCamera.SuspendLayout()
        Me.PanelCameraCtrl.SuspendLayout()
        CType(Me.TkCameraDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraAngle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraAngle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraAngle3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkCameraFOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCamera
        '
        Me.PanelCamera.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCamera.AutoScroll = True
        Me.PanelCamera.Controls.Add(Me.PanelCameraCtrl)
        Me.PanelCamera.Location = New System.Drawing.Point(12, 90)
        Me.PanelCamera.Name = "PanelCamera"
        Me.PanelCamera.Size = New System.Drawing.Size(746, 560)
        Me.PanelCamera.TabIndex = 4
        '
        'PanelCameraCtrl
        '
        Me.PanelCameraCtrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraType)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraDistance)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraDistance)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraDistance)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraVertical)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraVertical)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraVertical)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraHorizontal)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraHorizontal)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraHorizontal)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraAngle1)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraAngle1)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraAngle1)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraAngle2)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraAngle2)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraAngle2)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraAngle3)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraAngle3)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraAngle3)
        Me.PanelCameraCtrl.Controls.Add(Me.LblCameraFOV)
        Me.PanelCameraCtrl.Controls.Add(Me.TkCameraFOV)
        Me.PanelCameraCtrl.Controls.Add(Me.TxtCameraFOV)
        Me.PanelCameraCtrl.Location = New System.Drawing.Point(0, 0)
        Me.PanelCameraCtrl.Name = "PanelCameraCtrl"
        Me.PanelCameraCtrl.Size = New System.Drawing.Size(360, 345)
        Me.PanelCameraCtrl.TabIndex = 0
        '
        'LblCameraType
        '
        Me.LblCameraType.AutoSize = True
        Me.LblCameraType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCameraType.Location = New System.Drawing.Point(3, 4)
        Me.LblCameraType.Name = "LblCameraType"
        Me.LblCameraType.TabIndex = 0
        Me.LblCameraType.Text = "Normal 1:"
        '
        'LblCameraDistance
        '
        Me.LblCameraDistance.AutoSize = True
        Me.LblCameraDistance.Location = New System.Drawing.Point(3, 30)
        Me.LblCameraDistance.Name = "LblCameraDistance"
        Me.LblCameraDistance.TabIndex = 1
        Me.LblCameraDistance.Text = "Distance:"
        '
        'TkCameraDistance
        '
        Me.TkCameraDistance.LargeChange = 100
        Me.TkCameraDistance.Location = New System.Drawing.Point(70, 24)
        Me.TkCameraDistance.Maximum = 5000
        Me.TkCameraDistance.Minimum = -5000
        Me.TkCameraDistance.Name = "TkCameraDistance"
        Me.TkCameraDistance.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraDistance.SmallChange = 10
        Me.TkCameraDistance.TabIndex = 2
        Me.TkCameraDistance.TickFrequency = 500
        '
        'TxtCameraDistance
        '
        Me.TxtCameraDistance.Location = New System.Drawing.Point(280, 27)
        Me.TxtCameraDistance.Name = "TxtCameraDistance"
        Me.TxtCameraDistance.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraDistance.TabIndex = 3
        '
        'LblCameraVertical
        '
        Me.LblCameraVertical.AutoSize = True
        Me.LblCameraVertical.Location = New System.Drawing.Point(3, 75)
        Me.LblCameraVertical.Name = "LblCameraVertical"
        Me.LblCameraVertical.TabIndex = 4
        Me.LblCameraVertical.Text = "Vertical:"
        '
        'TkCameraVertical
        '
        Me.TkCameraVertical.LargeChange = 100
        Me.TkCameraVertical.Location = New System.Drawing.Point(70, 69)
        Me.TkCameraVertical.Maximum = 5000
        Me.TkCameraVertical.Minimum = -5000
        Me.TkCameraVertical.Name = "TkCameraVertical"
        Me.TkCameraVertical.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraVertical.SmallChange = 10
        Me.TkCameraVertical.TabIndex = 5
        Me.TkCameraVertical.TickFrequency = 500
        '
        'TxtCameraVertical
        '
        Me.TxtCameraVertical.Location = New System.Drawing.Point(280, 72)
        Me.TxtCameraVertical.Name = "TxtCameraVertical"
        Me.TxtCameraVertical.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraVertical.TabIndex = 6
        '
        'LblCameraHorizontal
        '
        Me.LblCameraHorizontal.AutoSize = True
        Me.LblCameraHorizontal.Location = New System.Drawing.Point(3, 120)
        Me.LblCameraHorizontal.Name = "LblCameraHorizontal"
        Me.LblCameraHorizontal.TabIndex = 7
        Me.LblCameraHorizontal.Text = "Horizontal:"
        '
        'TkCameraHorizontal
        '
        Me.TkCameraHorizontal.LargeChange = 100
        Me.TkCameraHorizontal.Location = New System.Drawing.Point(70, 114)
        Me.TkCameraHorizontal.Maximum = 5000
        Me.TkCameraHorizontal.Minimum = -5000
        Me.TkCameraHorizontal.Name = "TkCameraHorizontal"
        Me.TkCameraHorizontal.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraHorizontal.SmallChange = 10
        Me.TkCameraHorizontal.TabIndex = 8
        Me.TkCameraHorizontal.TickFrequency = 500
        '
        'TxtCameraHorizontal
        '
        Me.TxtCameraHorizontal.Location = New System.Drawing.Point(280, 117)
        Me.TxtCameraHorizontal.Name = "TxtCameraHorizontal"
        Me.TxtCameraHorizontal.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraHorizontal.TabIndex = 9
        '
        'LblCameraAngle1
        '
        Me.LblCameraAngle1.AutoSize = True
        Me.LblCameraAngle1.Location = New System.Drawing.Point(3, 165)
        Me.LblCameraAngle1.Name = "LblCameraAngle1"
        Me.LblCameraAngle1.TabIndex = 10
        Me.LblCameraAngle1.Text = "Angle 1:"
        '
        'TkCameraAngle1
        '
        Me.TkCameraAngle1.LargeChange = 100
        Me.TkCameraAngle1.Location = New System.Drawing.Point(70, 159)
        Me.TkCameraAngle1.Maximum = 5000
        Me.TkCameraAngle1.Minimum = -5000
        Me.TkCameraAngle1.Name = "TkCameraAngle1"
        Me.TkCameraAngle1.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraAngle1.SmallChange = 10
        Me.TkCameraAngle1.TabIndex = 11
        Me.TkCameraAngle1.TickFrequency = 500
        '
        'TxtCameraAngle1
        '
        Me.TxtCameraAngle1.Location = New System.Drawing.Point(280, 162)
        Me.TxtCameraAngle1.Name = "TxtCameraAngle1"
        Me.TxtCameraAngle1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraAngle1.TabIndex = 12
        '
        'LblCameraAngle2
        '
        Me.LblCameraAngle2.AutoSize = True
        Me.LblCameraAngle2.Location = New System.Drawing.Point(3, 210)
        Me.LblCameraAngle2.Name = "LblCameraAngle2"
        Me.LblCameraAngle2.TabIndex = 13
        Me.LblCameraAngle2.Text = "Angle 2:"
        '
        'TkCameraAngle2
        '
        Me.TkCameraAngle2.LargeChange = 100
        Me.TkCameraAngle2.Location = New System.Drawing.Point(70, 204)
        Me.TkCameraAngle2.Maximum = 5000
        Me.TkCameraAngle2.Minimum = -5000
        Me.TkCameraAngle2.Name = "TkCameraAngle2"
        Me.TkCameraAngle2.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraAngle2.SmallChange = 10
        Me.TkCameraAngle2.TabIndex = 14
        Me.TkCameraAngle2.TickFrequency = 500
        '
        'TxtCameraAngle2
        '
        Me.TxtCameraAngle2.Location = New System.Drawing.Point(280, 207)
        Me.TxtCameraAngle2.Name = "TxtCameraAngle2"
        Me.TxtCameraAngle2.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraAngle2.TabIndex = 15
        '
        'LblCameraAngle3
        '
        Me.LblCameraAngle3.AutoSize = True
        Me.LblCameraAngle3.Location = New System.Drawing.Point(3, 255)
        Me.LblCameraAngle3.Name = "LblCameraAngle3"
        Me.LblCameraAngle3.TabIndex = 16
        Me.LblCameraAngle3.Text = "Angle 3:"
        '
        'TkCameraAngle3
        '
        Me.TkCameraAngle3.LargeChange = 100
        Me.TkCameraAngle3.Location = New System.Drawing.Point(70, 249)
        Me.TkCameraAngle3.Maximum = 5000
        Me.TkCameraAngle3.Minimum = -5000
        Me.TkCameraAngle3.Name = "TkCameraAngle3"
        Me.TkCameraAngle3.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraAngle3.SmallChange = 10
        Me.TkCameraAngle3.TabIndex = 17
        Me.TkCameraAngle3.TickFrequency = 500
        '
        'TxtCameraAngle3
        '
        Me.TxtCameraAngle3.Location = New System.Drawing.Point(280, 252)
        Me.TxtCameraAngle3.Name = "TxtCameraAngle3"
        Me.TxtCameraAngle3.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraAngle3.TabIndex = 18
        '
        'LblCameraFOV
        '
        Me.LblCameraFOV.AutoSize = True
        Me.LblCameraFOV.Location = New System.Drawing.Point(3, 300)
        Me.LblCameraFOV.Name = "LblCameraFOV"
        Me.LblCameraFOV.TabIndex = 19
        Me.LblCameraFOV.Text = "FOV:"
        '
        'TkCameraFOV
        '
        Me.TkCameraFOV.LargeChange = 5
        Me.TkCameraFOV.Location = New System.Drawing.Point(70, 294)
        Me.TkCameraFOV.Maximum = 130
        Me.TkCameraFOV.Minimum = -130
        Me.TkCameraFOV.Name = "TkCameraFOV"
        Me.TkCameraFOV.Size = New System.Drawing.Size(205, 45)
        Me.TkCameraFOV.TabIndex = 20
        Me.TkCameraFOV.TickFrequency = 10
        '
        'TxtCameraFOV
        '
        Me.TxtCameraFOV.Location = New System.Drawing.Point(280, 297)
        Me.TxtCameraFOV.Name = "TxtCameraFOV"
        Me.TxtCameraFOV.Size = New System.Drawing.Size(70, 20)
        Me.TxtCameraFOV.TabIndex = 21
        '
        'ComboCameraCharacter
        '
        Me.ComboCameraCharacter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCameraCharacter.Items.AddRange(New Object() {"Character 1", "Character 2", "Character 3", "Character 4"})
        Me.ComboCameraCharacter.Location = New System.Drawing.Point(12, 12)
        Me.ComboCameraCharacter.Name = "ComboCameraCharacter"
        Me.ComboCameraCharacter.Size = New System.Drawing.Size(140, 21)
        Me.ComboCameraCharacter.TabIndex = 0
        '
        'BtnDefault
        '
        Me.BtnDefault.Location = New System.Drawing.Point(160, 11)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(75, 23)
        Me.BtnDefault.TabIndex = 1
        Me.BtnDefault.Text = "Default"
        Me.BtnDefault.UseVisualStyleBackColor = True
        '
        'LblCurrent
        '
        Me.LblCurrent.AutoSize = True
        Me.LblCurrent.Location = New System.Drawing.Point(12, 42)
        Me.LblCurrent.Name = "LblCurrent"
        Me.LblCurrent.TabIndex = 2
        Me.LblCurrent.Text = "Current camera (distance, vertical, horizontal, angle 1, angle 2, angle 3):"
        '
        'TxtCurrentDistance
        '
        Me.TxtCurrentDistance.Location = New System.Drawing.Point(12, 60)
        Me.TxtCurrentDistance.Name = "TxtCurrentDistance"
        Me.TxtCurrentDistance.ReadOnly = True
        Me.TxtCurrentDistance.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentDistance.TabIndex = 3
        '
        'TxtCurrentVertical
        '
        Me.TxtCurrentVertical.Location = New System.Drawing.Point(92, 60)
        Me.TxtCurrentVertical.Name = "TxtCurrentVertical"
        Me.TxtCurrentVertical.ReadOnly = True
        Me.TxtCurrentVertical.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentVertical.TabIndex = 3
        '
        'TxtCurrentHorizontal
        '
        Me.TxtCurrentHorizontal.Location = New System.Drawing.Point(172, 60)
        Me.TxtCurrentHorizontal.Name = "TxtCurrentHorizontal"
        Me.TxtCurrentHorizontal.ReadOnly = True
        Me.TxtCurrentHorizontal.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentHorizontal.TabIndex = 3
        '
        'TxtCurrentAngle1
        '
        Me.TxtCurrentAngle1.Location = New System.Drawing.Point(252, 60)
        Me.TxtCurrentAngle1.Name = "TxtCurrentAngle1"
        Me.TxtCurrentAngle1.ReadOnly = True
        Me.TxtCurrentAngle1.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentAngle1.TabIndex = 3
        '
        'TxtCurrentAngle2
        '
        Me.TxtCurrentAngle2.Location = New System.Drawing.Point(332, 60)
        Me.TxtCurrentAngle2.Name = "TxtCurrentAngle2"
        Me.TxtCurrentAngle2.ReadOnly = True
        Me.TxtCurrentAngle2.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentAngle2.TabIndex = 3
        '
        'TxtCurrentAngle3
        '
        Me.TxtCurrentAngle3.Location = New System.Drawing.Point(412, 60)
        Me.TxtCurrentAngle3.Name = "TxtCurrentAngle3"
        Me.TxtCurrentAngle3.ReadOnly = True
        Me.TxtCurrentAngle3.Size = New System.Drawing.Size(74, 20)
        Me.TxtCurrentAngle3.TabIndex = 3
        '
        'TmrCamera
        '
        Me.TmrCamera.Enabled = True
        Me.TmrCamera.Interval = 250
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 662)
        Me.Controls.Add(Me.PanelCamera)
        Me.Controls.Add(Me.ComboCameraCharacter)
        Me.Controls.Add(Me.BtnDefault)
        Me.Controls.Add(Me.LblCurrent)
        Me.Controls.Add(Me.TxtCurrentDistance)
        Me.Controls.Add(Me.TxtCurrentVertical)
        Me.Controls.Add(Me.TxtCurrentHorizontal)
        Me.Controls.Add(Me.TxtCurrentAngle1)
        Me.Controls.Add(Me.TxtCurrentAngle2)
        Me.Controls.Add(Me.TxtCurrentAngle3)
        Me.Name = "Main"
        Me.Text = "Camera Trainer"
        Me.PanelCamera.ResumeLayout(False)
        Me.PanelCameraCtrl.ResumeLayout(False)
        Me.PanelCameraCtrl.PerformLayout()
        CType(Me.TkCameraDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraAngle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraAngle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraAngle3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkCameraFOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnDefault As System.Windows.Forms.Button
    Friend WithEvents LblCurrent As System.Windows.Forms.Label
    Friend WithEvents TmrCamera As System.Windows.Forms.Timer
End Class
