<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.frInfo = New Controls1.Frame()
        Me.lbCase = New Controls1.Label()
        Me.lbCaseValue = New Controls1.Label()
        Me.lbConsultation = New Controls1.Label()
        Me.lbConsultationValue = New Controls1.Label()
        Me.lbKisCaseId = New Controls1.Label()
        Me.lbKisCaseIdValue = New Controls1.Label()
        Me.lbPatient = New Controls1.Label()
        Me.lbPatientValue = New Controls1.Label()
        Me.lbAdminId = New Controls1.Label()
        Me.lbAdminIdValue = New Controls1.Label()
        Me.lbBirthdate = New Controls1.Label()
        Me.lbBirthdateValue = New Controls1.Label()
        Me.lbSex = New Controls1.Label()
        Me.lbSexValue = New Controls1.Label()
        Me.frInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'frInfo
        '
        Me.frInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frInfo.Controls.Add(Me.lbCase)
        Me.frInfo.Controls.Add(Me.lbCaseValue)
        Me.frInfo.Controls.Add(Me.lbConsultation)
        Me.frInfo.Controls.Add(Me.lbConsultationValue)
        Me.frInfo.Controls.Add(Me.lbKisCaseId)
        Me.frInfo.Controls.Add(Me.lbKisCaseIdValue)
        Me.frInfo.Controls.Add(Me.lbPatient)
        Me.frInfo.Controls.Add(Me.lbPatientValue)
        Me.frInfo.Controls.Add(Me.lbAdminId)
        Me.frInfo.Controls.Add(Me.lbAdminIdValue)
        Me.frInfo.Controls.Add(Me.lbBirthdate)
        Me.frInfo.Controls.Add(Me.lbBirthdateValue)
        Me.frInfo.Controls.Add(Me.lbSex)
        Me.frInfo.Controls.Add(Me.lbSexValue)
        Me.frInfo.Location = New System.Drawing.Point(0, 0)
        Me.frInfo.Name = "frInfo"
        Me.frInfo.Size = New System.Drawing.Size(780, 78)
        Me.frInfo.TabIndex = 0
        Me.frInfo.TabStop = False
        Me.frInfo.Text = ""
        '
        'lbCase
        '
        Me.lbCase.AutoSize = False
        Me.lbCase.Location = New System.Drawing.Point(8, 12)
        Me.lbCase.Name = "lbCase"
        Me.lbCase.Size = New System.Drawing.Size(90, 20)
        Me.lbCase.Text = "Fall"
        '
        'lbCaseValue
        '
        Me.lbCaseValue.AutoSize = False
        Me.lbCaseValue.Location = New System.Drawing.Point(100, 12)
        Me.lbCaseValue.Name = "lbCaseValue"
        Me.lbCaseValue.Size = New System.Drawing.Size(120, 20)
        Me.lbCaseValue.Text = ""
        '
        'lbConsultation
        '
        Me.lbConsultation.AutoSize = False
        Me.lbConsultation.Location = New System.Drawing.Point(230, 12)
        Me.lbConsultation.Name = "lbConsultation"
        Me.lbConsultation.Size = New System.Drawing.Size(100, 20)
        Me.lbConsultation.Text = "Konsultation"
        '
        'lbConsultationValue
        '
        Me.lbConsultationValue.AutoSize = False
        Me.lbConsultationValue.Location = New System.Drawing.Point(332, 12)
        Me.lbConsultationValue.Name = "lbConsultationValue"
        Me.lbConsultationValue.Size = New System.Drawing.Size(110, 20)
        Me.lbConsultationValue.Text = ""
        '
        'lbKisCaseId
        '
        Me.lbKisCaseId.AutoSize = False
        Me.lbKisCaseId.Location = New System.Drawing.Point(452, 12)
        Me.lbKisCaseId.Name = "lbKisCaseId"
        Me.lbKisCaseId.Size = New System.Drawing.Size(110, 20)
        Me.lbKisCaseId.Text = "KIS-Fallnummer"
        '
        'lbKisCaseIdValue
        '
        Me.lbKisCaseIdValue.AutoSize = False
        Me.lbKisCaseIdValue.Location = New System.Drawing.Point(564, 12)
        Me.lbKisCaseIdValue.Name = "lbKisCaseIdValue"
        Me.lbKisCaseIdValue.Size = New System.Drawing.Size(200, 20)
        Me.lbKisCaseIdValue.Text = ""
        '
        'lbPatient
        '
        Me.lbPatient.AutoSize = False
        Me.lbPatient.Location = New System.Drawing.Point(8, 34)
        Me.lbPatient.Name = "lbPatient"
        Me.lbPatient.Size = New System.Drawing.Size(90, 20)
        Me.lbPatient.Text = "Patient"
        '
        'lbPatientValue
        '
        Me.lbPatientValue.AutoSize = False
        Me.lbPatientValue.Location = New System.Drawing.Point(100, 34)
        Me.lbPatientValue.Name = "lbPatientValue"
        Me.lbPatientValue.Size = New System.Drawing.Size(342, 20)
        Me.lbPatientValue.Text = ""
        '
        'lbAdminId
        '
        Me.lbAdminId.AutoSize = False
        Me.lbAdminId.Location = New System.Drawing.Point(452, 34)
        Me.lbAdminId.Name = "lbAdminId"
        Me.lbAdminId.Size = New System.Drawing.Size(110, 20)
        Me.lbAdminId.Text = "Patientennummer"
        '
        'lbAdminIdValue
        '
        Me.lbAdminIdValue.AutoSize = False
        Me.lbAdminIdValue.Location = New System.Drawing.Point(564, 34)
        Me.lbAdminIdValue.Name = "lbAdminIdValue"
        Me.lbAdminIdValue.Size = New System.Drawing.Size(200, 20)
        Me.lbAdminIdValue.Text = ""
        '
        'lbBirthdate
        '
        Me.lbBirthdate.AutoSize = False
        Me.lbBirthdate.Location = New System.Drawing.Point(8, 56)
        Me.lbBirthdate.Name = "lbBirthdate"
        Me.lbBirthdate.Size = New System.Drawing.Size(90, 20)
        Me.lbBirthdate.Text = "Geburtsdatum"
        '
        'lbBirthdateValue
        '
        Me.lbBirthdateValue.AutoSize = False
        Me.lbBirthdateValue.Location = New System.Drawing.Point(100, 56)
        Me.lbBirthdateValue.Name = "lbBirthdateValue"
        Me.lbBirthdateValue.Size = New System.Drawing.Size(120, 20)
        Me.lbBirthdateValue.Text = ""
        '
        'lbSex
        '
        Me.lbSex.AutoSize = False
        Me.lbSex.Location = New System.Drawing.Point(230, 56)
        Me.lbSex.Name = "lbSex"
        Me.lbSex.Size = New System.Drawing.Size(100, 20)
        Me.lbSex.Text = "Geschlecht"
        '
        'lbSexValue
        '
        Me.lbSexValue.AutoSize = False
        Me.lbSexValue.Location = New System.Drawing.Point(332, 56)
        Me.lbSexValue.Name = "lbSexValue"
        Me.lbSexValue.Size = New System.Drawing.Size(110, 20)
        Me.lbSexValue.Text = ""
        '
        'WadInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.frInfo)
        Me.DoubleBuffered = True
        Me.Name = "WadInfo"
        Me.Size = New System.Drawing.Size(780, 78)
        Me.frInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frInfo As Controls1.Frame
    Friend WithEvents lbCase As Controls1.Label
    Friend WithEvents lbCaseValue As Controls1.Label
    Friend WithEvents lbConsultation As Controls1.Label
    Friend WithEvents lbConsultationValue As Controls1.Label
    Friend WithEvents lbKisCaseId As Controls1.Label
    Friend WithEvents lbKisCaseIdValue As Controls1.Label
    Friend WithEvents lbPatient As Controls1.Label
    Friend WithEvents lbPatientValue As Controls1.Label
    Friend WithEvents lbAdminId As Controls1.Label
    Friend WithEvents lbAdminIdValue As Controls1.Label
    Friend WithEvents lbBirthdate As Controls1.Label
    Friend WithEvents lbBirthdateValue As Controls1.Label
    Friend WithEvents lbSex As Controls1.Label
    Friend WithEvents lbSexValue As Controls1.Label

End Class
