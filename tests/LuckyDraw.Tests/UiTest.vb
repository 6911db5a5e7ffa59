<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each starts with no saved settings (data\config.ldr beside the running
''' program) and ends with its windows closed. It also answers the dialogs that the code opens.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly ConfigFile As String = IO.Path.Combine(Application.StartupPath, "data", "config.ldr")

    Protected Sub New()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ConfigFile))
        IO.File.Delete(ConfigFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        IO.File.Delete(ConfigFile)
    End Sub

    ''' <summary>
    ''' Runs action. Each message box that it shows is closed and its text returned; each other
    ''' modal window is handed once to answer.
    ''' </summary>
    Protected Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType.Name = "MessageBoxForm" Then
                                       texts.Add(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                   ElseIf f.Modal And answer IsNot Nothing And Not answered.Contains(f) Then
                                       answered.Add(f)
                                       answer(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Settings with numbered participants and awards of (total, eachcount), as FrmMain leaves them.</summary>
    Protected Function Settings(ByVal numbers As Integer, ParamArray ByVal awards()() As Integer) As UISetting
        Dim ui As New UISetting
        For i = 1 To numbers
            ui.audiencenumber.Add("N" & i)
        Next
        For Each a In awards
            Dim award As New Award With {.total = a(0), .countleft = a(0), .eachcount = a(1)}
            award.awardname.title = "奖" & ui.awards.awset.Count
            award.awardname.titlefont = New Font("微软雅黑", 20.0!)
            ui.awards.awset.Add(award)
        Next
        For Each t As LabelSetting In {ui.welcomemaintitle, ui.welcomesecondtitle, ui.drawmaintitle, ui.drawsecondtitle, ui.drawprompt, ui.resultmaintitle, ui.resultsecondtitle, ui.textStyle}
            t.title = "标题"
            t.titlefont = New Font("微软雅黑", 20.0!)
        Next
        ui.Init()
        Return ui
    End Function
End Class
