Imports System.ComponentModel
Public Class FrmProgress
    Public photofolder As String
    Public photoList As New ArrayList
    Public UImgr As UISetting
    Public Sub New(ByVal UImgr As UISetting)
        Me.UImgr = UImgr
        photofolder = UImgr.photofolder
        InitializeComponent()

    End Sub

    Private Sub FrmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bwImportphoto.RunWorkerAsync()
    End Sub

    Private Sub bwImportphoto_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwImportphoto.DoWork
        ' Reads only the folder's top level.
        Dim filenames As String() = System.IO.Directory.GetFiles(photofolder)
        Dim i, j, k As Integer
        ' Clearing first stops numbers from an earlier import from staying in the list.
        If UImgr.audiencenumber IsNot Nothing Then
            UImgr.audiencenumber.Clear()
        End If
        For i = 0 To filenames.Length - 1 Step 1
            ' The match is case-sensitive, so ".JPG" files are skipped.
            If filenames(i).EndsWith(".jpg") Or filenames(i).EndsWith(".png") Then
                photoList.Add(Image.FromFile(filenames(i)))
                ' The whole file name, extension included, becomes the number; for example,
                ' "C:\p\007.jpg" gives "007.jpg".
                k = filenames(i).LastIndexOfAny(New Char() {"\"c, "/"c})
                UImgr.audiencenumber.Add(filenames(i).Substring(k + 1))
            End If
            ' The percentage is taken before the file is counted: with 4 files it reports 0, 25,
            ' 50 and 75, and the completion handler sets 100.
            bwImportphoto.ReportProgress(CInt((i / filenames.Length) * 100))
        Next

        Dim strAwardNbr = ""
        For i = 0 To UImgr.awards.awset.Count - 1 Step 1
            Dim a As Award = CType(UImgr.awards.awset(i), Award)
            If a.preset IsNot Nothing Then
                ' Walking backwards keeps RemoveAt from shifting items that have not been checked
                ' yet.
                For j = a.preset.Count - 1 To 0 Step -1
                    strAwardNbr = CStr(a.preset(j))
                    If UImgr.audiencenumber.Contains(strAwardNbr) = False Then
                        a.preset.RemoveAt(j)
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub bwImportphoto_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwImportphoto.ProgressChanged
        ' BackgroundWorker raises this on the UI thread, so the bar can be set directly.
        pbImportPhoto.Value = e.ProgressPercentage
    End Sub

    Private Sub bwImportphoto_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwImportphoto.RunWorkerCompleted
        pbImportPhoto.Value = 100
        ' When the folder or a photo cannot be read, nothing is kept, so no draw runs on part of a list.
        If e.Error IsNot Nothing Then
            photoList.Clear()
            UImgr.audiencenumber.Clear()
            MsgBox("照片导入失败：" + e.Error.Message, MsgBoxStyle.Critical, Me.Text)
        End If
        ' The form closes on success as well as on failure.
        Me.Close()
    End Sub
End Class
