'机器码：由本机信息计算，同一台机器每次相同

Public Class fingerprint
    ''' <summary>
    ''' MD5 of machine name, OS platform, processor count and system folder joined by "|"; the first
    ''' 8 hash bytes come back as hex pairs joined by hyphens.
    ''' </summary>
    Public Function Value() As String
        Dim src As String = Environment.MachineName + "|" + Environment.OSVersion.Platform.ToString + "|" + Environment.ProcessorCount.ToString + "|" + Environment.SystemDirectory
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim hash As Byte() = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(src))
        Dim res As String = BitConverter.ToString(hash, 0, 8)
        Return res
    End Function
End Class
