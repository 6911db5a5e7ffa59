Partial Public Class regWindow

    ''' <summary>
    ''' The caller's settings object, so a license accepted here is visible to the caller and saved
    ''' to the shared config file.
    ''' </summary>
    Public UImgr As UISetting

    Private machinecode As String

    Public Sub New(ByVal UImgr As UISetting)
        Me.UImgr = UImgr
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Computes the machine fingerprint once and shows it. reg_software later checks the typed code
    ''' against this stored value.
    ''' </summary>
    Private Sub regWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim fp As New fingerprint
        machinecode = fp.Value()
        txtMachinecode.Text = machinecode
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On success, the key is stored, the settings are saved, and setting DialogResult to OK closes
    ''' a modal dialog.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        If txtRegcode.Text = "" Then
            labelresult.Text = "请输入注册码！"
        Else
            If reg_software() Then
                UImgr.license = txtRegcode.Text
                UImgr.saveAs()
                Me.DialogResult = DialogResult.OK
            Else
                labelresult.Text = "注册码不正确！"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Function reg_software() As Boolean

        Dim regcode As String
        regcode = txtRegcode.Text
        If (verifylicensekey(machinecode, regcode) = True) Then
            reg_software = True
        Else
            reg_software = False
        End If
    End Function
    ''' <summary>
    ''' Computes the fingerprint itself, so it works without showing the form. A license that is
    ''' Nothing compares equal to "" in VB, so it fails without any RSA work.
    ''' </summary>
    Public Function check_reg() As Boolean
        Dim fp As New fingerprint
        machinecode = fp.Value()
        Dim reg As String
        reg = UImgr.license
        If reg = "" Then
            check_reg = False
        Else
            If (verifylicensekey(machinecode, reg) = True) Then
                check_reg = True
            Else
                check_reg = False
            End If
        End If

    End Function

    ''' <summary>
    ''' The license key must be the Base64 text of an RSA PKCS#1 v1.5 signature over the SHA-1 hash
    ''' of the machine code's UTF-8 bytes, checked against the embedded public key. Any exception,
    ''' such as invalid Base64, yields False.
    ''' </summary>
    Private Function verifylicensekey(ByVal machinecode As String, ByVal licensekey As String) As Boolean
        Try
            Dim RSAProvider As New System.Security.Cryptography.RSACryptoServiceProvider
            Dim publickeyxmlstring As String = _
                    "<RSAKeyValue><Modulus>z974LvdgfoCLAC6iSIk6hcmPWA1YTEZ4" & _
       "sIcCDxjGrWAREzPjl/5b+1yHFg3mS6KfYpTMGjLHPlcGYLa+zTalPSMb" & _
       "1Nz08y2DJSTyGA1aFg81+jlNtpnZVesHuw8Blib4YeEPFlt9nQ879hyi" & _
       "BLUE6jbS5J32/sacTEJUhUnLN8s=</Modulus><Exponent>AQAB</Expone" & _
       "nt></RSAKeyValue>"

            RSAProvider.FromXmlString(publickeyxmlstring)
            Dim RSADeformatter As New System.Security.Cryptography.RSAPKCS1SignatureDeformatter(RSAProvider)
            RSADeformatter.SetHashAlgorithm("SHA1")


            Dim rgbSignature As Byte() = System.Convert.FromBase64String(licensekey)

            Dim sha As New System.Security.Cryptography.SHA1Managed
            Dim rgbHash As Byte() = sha.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes(machinecode))

            verifylicensekey = RSADeformatter.VerifySignature(rgbHash, rgbSignature)
        Catch ex As Exception
            verifylicensekey = False
        End Try
    End Function

    ''' <summary>
    ''' Closing without setting DialogResult makes ShowDialog return Cancel, so the caller sees no
    ''' registration.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
