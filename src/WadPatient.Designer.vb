<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadPatient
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
        Me.frPatient = New Controls1.Frame()
        Me.lbAdminId = New Controls1.Label()
        Me.dfAdminId = New Controls1.DataField()
        Me.lbName = New Controls1.Label()
        Me.dfName = New Controls1.DataField()
        Me.lbFirstName = New Controls1.Label()
        Me.dfFirstName = New Controls1.DataField()
        Me.lbBirthName = New Controls1.Label()
        Me.dfBirthName = New Controls1.DataField()
        Me.lbBirthdate = New Controls1.Label()
        Me.dtpBirthdate = New Controls1.DateTimePicker()
        Me.lbSex = New Controls1.Label()
        Me.coSex = New Controls1.ComboBox()
        Me.lbStreet = New Controls1.Label()
        Me.dfStreet = New Controls1.DataField()
        Me.lbZipCode = New Controls1.Label()
        Me.dfZipCode = New Controls1.DataField()
        Me.lbCity = New Controls1.Label()
        Me.dfCity = New Controls1.DataField()
        Me.lbCountry = New Controls1.Label()
        Me.dfCountry = New Controls1.DataField()
        Me.lbPhoneAtHome = New Controls1.Label()
        Me.dfPhoneAtHome = New Controls1.DataField()
        Me.lbPhoneWork = New Controls1.Label()
        Me.dfPhoneWork = New Controls1.DataField()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.frPatient.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPatient
        '
        Me.frPatient.Controls.Add(Me.lbAdminId)
        Me.frPatient.Controls.Add(Me.dfAdminId)
        Me.frPatient.Controls.Add(Me.lbName)
        Me.frPatient.Controls.Add(Me.dfName)
        Me.frPatient.Controls.Add(Me.lbFirstName)
        Me.frPatient.Controls.Add(Me.dfFirstName)
        Me.frPatient.Controls.Add(Me.lbBirthName)
        Me.frPatient.Controls.Add(Me.dfBirthName)
        Me.frPatient.Controls.Add(Me.lbBirthdate)
        Me.frPatient.Controls.Add(Me.dtpBirthdate)
        Me.frPatient.Controls.Add(Me.lbSex)
        Me.frPatient.Controls.Add(Me.coSex)
        Me.frPatient.Controls.Add(Me.lbStreet)
        Me.frPatient.Controls.Add(Me.dfStreet)
        Me.frPatient.Controls.Add(Me.lbZipCode)
        Me.frPatient.Controls.Add(Me.dfZipCode)
        Me.frPatient.Controls.Add(Me.lbCity)
        Me.frPatient.Controls.Add(Me.dfCity)
        Me.frPatient.Controls.Add(Me.lbCountry)
        Me.frPatient.Controls.Add(Me.dfCountry)
        Me.frPatient.Controls.Add(Me.lbPhoneAtHome)
        Me.frPatient.Controls.Add(Me.dfPhoneAtHome)
        Me.frPatient.Controls.Add(Me.lbPhoneWork)
        Me.frPatient.Controls.Add(Me.dfPhoneWork)
        Me.frPatient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frPatient.Location = New System.Drawing.Point(8, 6)
        Me.frPatient.Size = New System.Drawing.Size(520, 370)
        Me.frPatient.TabIndex = 0
        Me.frPatient.Text = "Patient"
        Me.frPatient.TabStop = False
        Me.frPatient.Name = "frPatient"
        '
        'lbAdminId
        '
        Me.lbAdminId.Location = New System.Drawing.Point(12, 27)
        Me.lbAdminId.Size = New System.Drawing.Size(150, 20)
        Me.lbAdminId.Text = "Patientennummer"
        Me.lbAdminId.Name = "lbAdminId"
        '
        'dfAdminId
        '
        Me.dfAdminId.Location = New System.Drawing.Point(170, 24)
        Me.dfAdminId.Size = New System.Drawing.Size(330, 23)
        Me.dfAdminId.TabIndex = 0
        Me.dfAdminId.Name = "dfAdminId"
        '
        'lbName
        '
        Me.lbName.Location = New System.Drawing.Point(12, 55)
        Me.lbName.Size = New System.Drawing.Size(150, 20)
        Me.lbName.Text = "Name"
        Me.lbName.Name = "lbName"
        '
        'dfName
        '
        Me.dfName.Location = New System.Drawing.Point(170, 52)
        Me.dfName.Size = New System.Drawing.Size(330, 23)
        Me.dfName.TabIndex = 1
        Me.dfName.Name = "dfName"
        '
        'lbFirstName
        '
        Me.lbFirstName.Location = New System.Drawing.Point(12, 83)
        Me.lbFirstName.Size = New System.Drawing.Size(150, 20)
        Me.lbFirstName.Text = "Vorname"
        Me.lbFirstName.Name = "lbFirstName"
        '
        'dfFirstName
        '
        Me.dfFirstName.Location = New System.Drawing.Point(170, 80)
        Me.dfFirstName.Size = New System.Drawing.Size(330, 23)
        Me.dfFirstName.TabIndex = 2
        Me.dfFirstName.Name = "dfFirstName"
        '
        'lbBirthName
        '
        Me.lbBirthName.Location = New System.Drawing.Point(12, 111)
        Me.lbBirthName.Size = New System.Drawing.Size(150, 20)
        Me.lbBirthName.Text = "Geburtsname"
        Me.lbBirthName.Name = "lbBirthName"
        '
        'dfBirthName
        '
        Me.dfBirthName.Location = New System.Drawing.Point(170, 108)
        Me.dfBirthName.Size = New System.Drawing.Size(330, 23)
        Me.dfBirthName.TabIndex = 3
        Me.dfBirthName.Name = "dfBirthName"
        '
        'lbBirthdate
        '
        Me.lbBirthdate.Location = New System.Drawing.Point(12, 139)
        Me.lbBirthdate.Size = New System.Drawing.Size(150, 20)
        Me.lbBirthdate.Text = "Geburtsdatum"
        Me.lbBirthdate.Name = "lbBirthdate"
        '
        'dtpBirthdate
        '
        Me.dtpBirthdate.Location = New System.Drawing.Point(170, 136)
        Me.dtpBirthdate.Size = New System.Drawing.Size(150, 23)
        Me.dtpBirthdate.TabIndex = 4
        Me.dtpBirthdate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBirthdate.Name = "dtpBirthdate"
        '
        'lbSex
        '
        Me.lbSex.Location = New System.Drawing.Point(12, 167)
        Me.lbSex.Size = New System.Drawing.Size(150, 20)
        Me.lbSex.Text = "Geschlecht"
        Me.lbSex.Name = "lbSex"
        '
        'coSex
        '
        Me.coSex.Location = New System.Drawing.Point(170, 164)
        Me.coSex.Size = New System.Drawing.Size(150, 23)
        Me.coSex.TabIndex = 5
        Me.coSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coSex.Name = "coSex"
        '
        'lbStreet
        '
        Me.lbStreet.Location = New System.Drawing.Point(12, 195)
        Me.lbStreet.Size = New System.Drawing.Size(150, 20)
        Me.lbStreet.Text = "Straße"
        Me.lbStreet.Name = "lbStreet"
        '
        'dfStreet
        '
        Me.dfStreet.Location = New System.Drawing.Point(170, 192)
        Me.dfStreet.Size = New System.Drawing.Size(330, 23)
        Me.dfStreet.TabIndex = 6
        Me.dfStreet.Name = "dfStreet"
        '
        'lbZipCode
        '
        Me.lbZipCode.Location = New System.Drawing.Point(12, 223)
        Me.lbZipCode.Size = New System.Drawing.Size(150, 20)
        Me.lbZipCode.Text = "PLZ"
        Me.lbZipCode.Name = "lbZipCode"
        '
        'dfZipCode
        '
        Me.dfZipCode.Location = New System.Drawing.Point(170, 220)
        Me.dfZipCode.Size = New System.Drawing.Size(330, 23)
        Me.dfZipCode.TabIndex = 7
        Me.dfZipCode.Name = "dfZipCode"
        '
        'lbCity
        '
        Me.lbCity.Location = New System.Drawing.Point(12, 251)
        Me.lbCity.Size = New System.Drawing.Size(150, 20)
        Me.lbCity.Text = "Ort"
        Me.lbCity.Name = "lbCity"
        '
        'dfCity
        '
        Me.dfCity.Location = New System.Drawing.Point(170, 248)
        Me.dfCity.Size = New System.Drawing.Size(330, 23)
        Me.dfCity.TabIndex = 8
        Me.dfCity.Name = "dfCity"
        '
        'lbCountry
        '
        Me.lbCountry.Location = New System.Drawing.Point(12, 279)
        Me.lbCountry.Size = New System.Drawing.Size(150, 20)
        Me.lbCountry.Text = "Land"
        Me.lbCountry.Name = "lbCountry"
        '
        'dfCountry
        '
        Me.dfCountry.Location = New System.Drawing.Point(170, 276)
        Me.dfCountry.Size = New System.Drawing.Size(330, 23)
        Me.dfCountry.TabIndex = 9
        Me.dfCountry.Name = "dfCountry"
        '
        'lbPhoneAtHome
        '
        Me.lbPhoneAtHome.Location = New System.Drawing.Point(12, 307)
        Me.lbPhoneAtHome.Size = New System.Drawing.Size(150, 20)
        Me.lbPhoneAtHome.Text = "Telefon privat"
        Me.lbPhoneAtHome.Name = "lbPhoneAtHome"
        '
        'dfPhoneAtHome
        '
        Me.dfPhoneAtHome.Location = New System.Drawing.Point(170, 304)
        Me.dfPhoneAtHome.Size = New System.Drawing.Size(330, 23)
        Me.dfPhoneAtHome.TabIndex = 10
        Me.dfPhoneAtHome.Name = "dfPhoneAtHome"
        '
        'lbPhoneWork
        '
        Me.lbPhoneWork.Location = New System.Drawing.Point(12, 335)
        Me.lbPhoneWork.Size = New System.Drawing.Size(150, 20)
        Me.lbPhoneWork.Text = "Telefon dienstlich"
        Me.lbPhoneWork.Name = "lbPhoneWork"
        '
        'dfPhoneWork
        '
        Me.dfPhoneWork.Location = New System.Drawing.Point(170, 332)
        Me.dfPhoneWork.Size = New System.Drawing.Size(330, 23)
        Me.dfPhoneWork.TabIndex = 11
        Me.dfPhoneWork.Name = "dfPhoneWork"
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbSave.Location = New System.Drawing.Point(316, 384)
        Me.pbSave.Size = New System.Drawing.Size(100, 30)
        Me.pbSave.TabIndex = 1
        Me.pbSave.Text = "Speichern"
        Me.pbSave.Name = "pbSave"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbCancel.Location = New System.Drawing.Point(428, 384)
        Me.pbCancel.Size = New System.Drawing.Size(100, 30)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "Abbrechen"
        Me.pbCancel.Name = "pbCancel"
        '
        'hpHelp
        '
        '
        'WadPatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 422)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Patient"
        Me.Controls.Add(Me.frPatient)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.pbCancel)
        Me.Name = "WadPatient"
        Me.frPatient.ResumeLayout(False)
        Me.frPatient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frPatient As Controls1.Frame
    Friend WithEvents lbAdminId As Controls1.Label
    Friend WithEvents dfAdminId As Controls1.DataField
    Friend WithEvents lbName As Controls1.Label
    Friend WithEvents dfName As Controls1.DataField
    Friend WithEvents lbFirstName As Controls1.Label
    Friend WithEvents dfFirstName As Controls1.DataField
    Friend WithEvents lbBirthName As Controls1.Label
    Friend WithEvents dfBirthName As Controls1.DataField
    Friend WithEvents lbBirthdate As Controls1.Label
    Friend WithEvents dtpBirthdate As Controls1.DateTimePicker
    Friend WithEvents lbSex As Controls1.Label
    Friend WithEvents coSex As Controls1.ComboBox
    Friend WithEvents lbStreet As Controls1.Label
    Friend WithEvents dfStreet As Controls1.DataField
    Friend WithEvents lbZipCode As Controls1.Label
    Friend WithEvents dfZipCode As Controls1.DataField
    Friend WithEvents lbCity As Controls1.Label
    Friend WithEvents dfCity As Controls1.DataField
    Friend WithEvents lbCountry As Controls1.Label
    Friend WithEvents dfCountry As Controls1.DataField
    Friend WithEvents lbPhoneAtHome As Controls1.Label
    Friend WithEvents dfPhoneAtHome As Controls1.DataField
    Friend WithEvents lbPhoneWork As Controls1.Label
    Friend WithEvents dfPhoneWork As Controls1.DataField
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
