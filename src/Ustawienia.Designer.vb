<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ustawienia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ustawienia))
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelButton01 = New System.Windows.Forms.Button()
        Me.Text01 = New System.Windows.Forms.Label()
        Me.ResolutionList = New System.Windows.Forms.ComboBox()
        Me.MutatorList = New System.Windows.Forms.ComboBox()
        Me.text02 = New System.Windows.Forms.Label()
        Me.MutatorSetting = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.AdminPass = New System.Windows.Forms.TextBox()
        Me.AdminName = New System.Windows.Forms.TextBox()
        Me.Text03 = New System.Windows.Forms.Label()
        Me.Text04 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(22, 227)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 23)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Text = "Save / Zapisz"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton01
        '
        Me.CancelButton01.Location = New System.Drawing.Point(175, 227)
        Me.CancelButton01.Name = "CancelButton01"
        Me.CancelButton01.Size = New System.Drawing.Size(86, 23)
        Me.CancelButton01.TabIndex = 1
        Me.CancelButton01.Text = "Cancel \ Wróć"
        Me.CancelButton01.UseVisualStyleBackColor = True
        '
        'Text01
        '
        Me.Text01.AutoSize = True
        Me.Text01.Location = New System.Drawing.Point(19, 68)
        Me.Text01.Name = "Text01"
        Me.Text01.Size = New System.Drawing.Size(136, 13)
        Me.Text01.TabIndex = 2
        Me.Text01.Text = "Resolution \ Rozdzielczość"
        '
        'ResolutionList
        '
        Me.ResolutionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ResolutionList.FormattingEnabled = True
        Me.ResolutionList.Items.AddRange(New Object() {"320×240", "640×480", "800×480", "800×600", "1024×600", "1024×768", "1280×720", "1280×800", "1280×1024", "1366×768", "1400×1050", "1440×900", "1600×900 ", "1600×1024", "1600×1200 ", "1680×1050 ", "1920×1080", "1920×1200", "2048×1152", "2048×1536", "2560×1600", "2560×2048"})
        Me.ResolutionList.Location = New System.Drawing.Point(161, 60)
        Me.ResolutionList.MaxDropDownItems = 22
        Me.ResolutionList.Name = "ResolutionList"
        Me.ResolutionList.Size = New System.Drawing.Size(109, 21)
        Me.ResolutionList.TabIndex = 3
        '
        'MutatorList
        '
        Me.MutatorList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MutatorList.FormattingEnabled = True
        Me.MutatorList.Items.AddRange(New Object() {"Gravity", "FatBoy"})
        Me.MutatorList.Location = New System.Drawing.Point(161, 111)
        Me.MutatorList.MaxDropDownItems = 22
        Me.MutatorList.Name = "MutatorList"
        Me.MutatorList.Size = New System.Drawing.Size(109, 21)
        Me.MutatorList.TabIndex = 5
        '
        'text02
        '
        Me.text02.AutoSize = True
        Me.text02.Location = New System.Drawing.Point(19, 119)
        Me.text02.Name = "text02"
        Me.text02.Size = New System.Drawing.Size(63, 13)
        Me.text02.TabIndex = 6
        Me.text02.Text = "Mutators list"
        '
        'MutatorSetting
        '
        Me.MutatorSetting.Location = New System.Drawing.Point(118, 111)
        Me.MutatorSetting.Name = "MutatorSetting"
        Me.MutatorSetting.Size = New System.Drawing.Size(37, 20)
        Me.MutatorSetting.TabIndex = 7
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 9)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(265, 13)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "mods.example/mods/game-mod-page"
        '
        'AdminPass
        '
        Me.AdminPass.Location = New System.Drawing.Point(161, 138)
        Me.AdminPass.MaxLength = 20
        Me.AdminPass.Name = "AdminPass"
        Me.AdminPass.Size = New System.Drawing.Size(100, 20)
        Me.AdminPass.TabIndex = 100
        '
        'AdminName
        '
        Me.AdminName.Location = New System.Drawing.Point(161, 164)
        Me.AdminName.MaxLength = 20
        Me.AdminName.Name = "AdminName"
        Me.AdminName.Size = New System.Drawing.Size(100, 20)
        Me.AdminName.TabIndex = 101
        '
        'Text03
        '
        Me.Text03.AutoSize = True
        Me.Text03.Location = New System.Drawing.Point(19, 145)
        Me.Text03.Name = "Text03"
        Me.Text03.Size = New System.Drawing.Size(85, 13)
        Me.Text03.TabIndex = 12
        Me.Text03.Text = "Admin Password"
        '
        'Text04
        '
        Me.Text04.AutoSize = True
        Me.Text04.Location = New System.Drawing.Point(19, 171)
        Me.Text04.Name = "Text04"
        Me.Text04.Size = New System.Drawing.Size(67, 13)
        Me.Text04.TabIndex = 13
        Me.Text04.Text = "Admin Name"
        '
        'Ustawienia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Ramka
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.Text04)
        Me.Controls.Add(Me.Text03)
        Me.Controls.Add(Me.AdminName)
        Me.Controls.Add(Me.AdminPass)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.MutatorSetting)
        Me.Controls.Add(Me.text02)
        Me.Controls.Add(Me.MutatorList)
        Me.Controls.Add(Me.ResolutionList)
        Me.Controls.Add(Me.Text01)
        Me.Controls.Add(Me.CancelButton01)
        Me.Controls.Add(Me.SaveButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ustawienia"
        Me.ShowInTaskbar = False
        Me.Text = "Settings / Ustawienia"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton01 As System.Windows.Forms.Button
    Friend WithEvents Text01 As System.Windows.Forms.Label
    Friend WithEvents ResolutionList As System.Windows.Forms.ComboBox
    Friend WithEvents MutatorList As System.Windows.Forms.ComboBox
    Friend WithEvents text02 As System.Windows.Forms.Label
    Friend WithEvents MutatorSetting As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents AdminPass As System.Windows.Forms.TextBox
    Friend WithEvents AdminName As System.Windows.Forms.TextBox
    Friend WithEvents Text03 As System.Windows.Forms.Label
    Friend WithEvents Text04 As System.Windows.Forms.Label
End Class
