Option Explicit On 

Imports System.Reflection
Imports System.Drawing.Image
Imports System.Windows.forms

Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the form's icon
        Me.Icon = New System.Drawing.Icon(Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))

        'check if registration is successful
        If Registration.EncryptText(CStr(RegistryFunctions.LoadSetting("LicenseName", "", _
            "Software\Image Converter & Resizer\Settings", False))) = RegistryFunctions. _
            LoadSetting("LicenseCode", "", "Software\Image Converter & Resizer\Settings", False) Then

            'registration is sucessful
            'disply registration informaton
            txtLicenseName.Text = CStr(RegistryFunctions.LoadSetting("LicenseName", "", _
                "Software\Image Converter & Resizer\Settings", False))
            txtLicenseCode.Text = CStr(RegistryFunctions.LoadSetting("LicenseCode", "", _
                "Software\Image Converter & Resizer\Settings", False))

            'do not let user change registration info
            txtLicenseName.ReadOnly = True
            ' The fields become read-only only when the stored pair matches. Otherwise they stay
            ' editable.
            txtLicenseCode.ReadOnly = True

            'disable the "Buy Now" button
            cmdBuyNow.Enabled = False

            'do not let user register again
            cmdRegister.Enabled = False
        End If
    End Sub

    Private Sub lnkHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        ' The help page is resolved against the startup folder, so the Content folder must sit
        ' beside the executable.
        Dim frmLocalHelp As New frmHelp(Application.StartupPath & "\Content\OrderInformation.htm")
        frmLocalHelp.ShowDialog(Me)
        frmLocalHelp.Dispose()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' This is also the form's CancelButton, so Esc closes the form too.
        Me.Close()
    End Sub

    Private Sub cmdBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuyNow.Click
        ' A failure to start the browser is ignored, as in frmWelcome.
        On Error Resume Next
        System.Diagnostics.Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_REGNOW_ITEM_ID&linkid=registernowv12")
    End Sub

    ''' <summary>
    ''' A match only needs the license code to equal Registration.EncryptText of the license name.
    ''' After saving, this handler calls frmRegister_Load again with a Nothing sender, so the load
    ''' code must not use sender. That call re-reads the registry and locks the form.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        'check to see if license information is correct
        If Registration.EncryptText(txtLicenseName.Text) <> txtLicenseCode.Text Then
            'linceise information is not correct
            'inform user of incorrect information
            MsgBox("Invalid License Information!" & ControlChars.NewLine _
                & "Please, verify that you have entered your license information correctly.", MsgBoxStyle.Critical)

            'focus on txtLicenseName
            txtLicenseName.Focus()

        Else
            'licence information is correct
            'save the registration information in the registry
            RegistryFunctions.SaveSetting("LicenseName", txtLicenseName.Text, _
                0, "", "Software\Image Converter & Resizer\Settings", False, False)
            ' Load reads both values from this same key and compares them as a pair, so the save
            ' path and the load path must stay identical.
            RegistryFunctions.SaveSetting("LicenseCode", txtLicenseCode.Text, _
                0, "", "Software\Image Converter & Resizer\Settings", False, False)

            'registration successful
            MsgBox("Thank You!" & ControlChars.NewLine _
                & "Image Converter & Resizer has been registered successfully.", MsgBoxStyle.Information)

            'refresh form
            frmRegister_Load(Nothing, EventArgs.Empty)
        End If
    End Sub
End Class
