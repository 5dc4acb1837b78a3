<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeathRecord
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nudRegisterDateUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlDate As System.Windows.Forms.Panel
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlToDate As System.Windows.Forms.Panel
    Friend WithEvents nudToDateUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlFromDate As System.Windows.Forms.Panel
    Friend WithEvents nudFromDateUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBirthDateAge As System.Windows.Forms.Panel
    Friend WithEvents pnlAge As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nudAgeDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAgeMounth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAgeYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents grpGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents grpId As System.Windows.Forms.GroupBox
    Friend WithEvents grpIdentity As System.Windows.Forms.GroupBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents grpLive As System.Windows.Forms.GroupBox
    Friend WithEvents lblVillageName As System.Windows.Forms.Label
    Friend WithEvents grpDeath As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDeathPlaceType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpCause As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeathCause_3 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblDeathCause_3 As System.Windows.Forms.Label
    Friend WithEvents grpRegisterer As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstituteName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegistererName As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblRegistererCode As System.Windows.Forms.Label
    Friend WithEvents grpBurialAttester As System.Windows.Forms.GroupBox
    Friend WithEvents txtBurialAttesterName As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblChangeFlag As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmbDeathType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRecordDate As System.Windows.Forms.Label
    Friend WithEvents txtMotherName As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtDeathCauseDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmbLivingType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRegistererType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDiagnoseSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbProvinceLive As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCityIdentity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProvinceIdentity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCityLive As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCityDeath As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProvinceDeath As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCityList As System.Windows.Forms.ComboBox
    Friend WithEvents btnCityIdentity As System.Windows.Forms.Button
    Friend WithEvents btnCityLive As System.Windows.Forms.Button
    Friend WithEvents btnCityDeath As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbIdentity As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblHealthNetwork As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblUniversity As System.Windows.Forms.Label
    Friend WithEvents lblDefaultProvince As System.Windows.Forms.Label
    Friend WithEvents lblGUIDCode As System.Windows.Forms.Label
    Friend WithEvents txtMotherFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFatherFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRegistererFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtBurialAttesterFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnDeathCause_1 As System.Windows.Forms.Button
    Friend WithEvents lblDeathCause_1 As System.Windows.Forms.Label
    Friend WithEvents btnDeathCause_2 As System.Windows.Forms.Button
    Friend WithEvents lblDeathCause_2 As System.Windows.Forms.Label
    Friend WithEvents btnDeathCause_M2 As System.Windows.Forms.Button
    Friend WithEvents lblDeathCause_M2 As System.Windows.Forms.Label
    Friend WithEvents txtDeathSerialCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNationalCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtIdentityCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtRegistererCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBurialAttesterCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtHomeTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbDistrictLive As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRuralAreaLive As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbVillageLive As System.Windows.Forms.ComboBox
    Friend WithEvents lblLivingType As System.Windows.Forms.Label
    Friend WithEvents btnDeathCause_M1 As System.Windows.Forms.Button
    Friend WithEvents lblDeathCause_M1 As System.Windows.Forms.Label
    Friend WithEvents cmbTownLive As System.Windows.Forms.ComboBox
    Friend WithEvents btnBurialAttesterCode As System.Windows.Forms.Button
    Friend WithEvents lblRuralUrbanName As System.Windows.Forms.Label
    Friend WithEvents cmbAge As System.Windows.Forms.ComboBox
    Friend WithEvents txtFromDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtToDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtRegisterDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblHospital As System.Windows.Forms.Label
    Friend WithEvents lblHospitalCaption As System.Windows.Forms.Label
End Class
