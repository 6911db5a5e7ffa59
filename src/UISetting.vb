'界面配置属性类

<Serializable()> Public Class UISetting
    Implements ICloneable
    '欢迎界面
    Public welcomebg As String         '欢迎背景图
    Public BGwelcome As Image          '欢迎界面背景图
    Public welcomemaintitle As New LabelSetting
    Public welcomesecondtitle As New LabelSetting

    Public welcomemusic As String      '背景音乐

    '抽奖界面
    Public drawbg As String             '抽奖背景图
    Public BGdraw As Image              '抽奖界面背景图
    Public drawmaintitle As New LabelSetting   '奖项标题
    Public drawsecondtitle As New LabelSetting '第二标题
    Public drawprompt As New LabelSetting      '提示用语
    Public drawwaitmusic As String      '起始音乐
    Public drawmusic As String          '滚动音乐
    Public drawhitmusic As String       '中奖音乐

    '中奖界面
    Public resultbg As String           '中奖背景
    Public BGresult As Image            '中奖界面背景图
    Public resultmaintitle As New LabelSetting
    Public resultsecondtitle As New LabelSetting
    Public resultmusic As String        '中奖背景音乐

    '抽奖设置
    Public awards As New AwardSet       '奖项设置
    Public repeat As Boolean = False              '中奖控制  false-不重复 true-重复
    Public drawmode As Boolean = False            '抽奖方式 false-转盘 true-图形
    Public audiencenumber As New ArrayList          '观众编号设置
    Public photofolder As String        '观众照片文件夹
    Public textStyle As New LabelSetting

    'time
    Public hideStart As Integer
    Public hideEnd As Integer

    Public drawcursor As Integer      '当前抽奖进度指示

    'license
    Public license As String
    ''' <summary>
    ''' Because import runs before the checks below, values loaded from data\config.ldr replace the
    ''' field-initializer defaults. If the file is missing or unreadable, import returns False and
    ''' those defaults stay. The Nothing checks then rebuild only these listed references, for when
    ''' the saved file held them as Nothing.
    ''' </summary>
    Public Sub New()
        '初始化，需调入上次设置

        Call import()

        '检查对象是否为空，若为空，重新实例化
        If drawmaintitle Is Nothing Then
            drawmaintitle = New LabelSetting
        End If
        If drawsecondtitle Is Nothing Then
            drawsecondtitle = New LabelSetting
        End If
        If drawprompt Is Nothing Then
            drawprompt = New LabelSetting
        End If

        If resultmaintitle Is Nothing Then
            resultmaintitle = New LabelSetting
        End If

        If resultsecondtitle Is Nothing Then
            resultsecondtitle = New LabelSetting
        End If

        If awards Is Nothing Then
            awards = New AwardSet
        End If

        If textStyle Is Nothing Then
            textStyle = New LabelSetting
        End If
        If audiencenumber Is Nothing Then
            audiencenumber = New ArrayList
        End If
    End Sub

    ''' <summary>
    ''' MemberwiseClone first copies every field, including drawcursor and the value fields, and the
    ''' lines below then replace the reference fields with copies. Strings are immutable, so
    ''' reassigning them is harmless. The LabelSetting, awards and audiencenumber fields are used
    ''' without null checks, so they must be set before calling this.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        '资源始终不改变，仅对系统配置及奖项设置进行深拷贝
        Dim temp As UISetting = Me.MemberwiseClone()
        temp.welcomebg = Me.welcomebg
        If Me.BGwelcome IsNot Nothing Then temp.BGwelcome = CType(Me.BGwelcome.Clone, Image)
        temp.welcomemaintitle = CType(Me.welcomemaintitle.Clone, LabelSetting)
        temp.welcomesecondtitle = CType(Me.welcomesecondtitle.Clone, LabelSetting)
        temp.welcomemusic = Me.welcomemusic
        temp.drawbg = Me.drawbg
        If Me.BGdraw IsNot Nothing Then temp.BGdraw = CType(Me.BGdraw.Clone, Image)
        temp.drawhitmusic = Me.drawhitmusic
        temp.drawmaintitle = CType(Me.drawmaintitle.Clone, LabelSetting)
        temp.drawmusic = Me.drawmusic
        temp.drawprompt = CType(Me.drawprompt.Clone, LabelSetting)
        temp.drawsecondtitle = CType(Me.drawsecondtitle.Clone, LabelSetting)
        temp.drawwaitmusic = Me.drawwaitmusic
        temp.resultbg = Me.resultbg
        If Me.BGresult IsNot Nothing Then temp.BGresult = CType(Me.BGresult.Clone, Image)
        temp.resultmaintitle = CType(Me.resultmaintitle.Clone, LabelSetting)
        temp.resultsecondtitle = CType(Me.resultsecondtitle.Clone, LabelSetting)
        temp.resultmusic = Me.resultmusic
        temp.awards = CType(Me.awards.Clone, AwardSet)
        temp.repeat = Me.repeat
        temp.drawmode = Me.drawmode
        ' ArrayList.Clone is shallow: the clone gets its own list, but the elements are shared
        ' with the original.
        temp.audiencenumber = CType(Me.audiencenumber.Clone, ArrayList)
        temp.photofolder = Me.photofolder
        temp.textStyle = Me.textStyle.Clone
        temp.hideStart = Me.hideStart
        temp.hideEnd = Me.hideEnd
        temp.license = Me.license
        Return temp
    End Function

    ''' <summary>
    ''' Serializes the whole object graph, images and awards included, with BinaryFormatter. Any
    ''' exception returns False instead of being thrown.
    ''' </summary>
    Public Function saveAs() As Boolean
        Try
            ' This must be the same path that import reads, or saved settings will not load on the
            ' next start.
            Dim filePath As String = Application.StartupPath + "\data\config.ldr"
            Dim uiserial As System.IO.FileStream
            Dim bf1 As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            uiserial = New IO.FileStream(filePath, IO.FileMode.OpenOrCreate)
            bf1.Serialize(uiserial, Me)
            uiserial.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserializes into a temporary object and copies its fields into Me, because a constructor
    ''' cannot replace Me. BinaryFormatter builds objects without running constructors, so this call
    ''' from New does not recurse. FileMode.Open throws if the file is absent, which returns False
    ''' and leaves every field unchanged.
    ''' </summary>
    Public Function import() As Boolean
        Try
            Dim filepath As String = Application.StartupPath + "\data\config.ldr"
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim uisourcetemp As UISetting
            Using uisource As New IO.FileStream(filepath, IO.FileMode.Open)
                uisourcetemp = bf.Deserialize(uisource)
            End Using
            copy(uisourcetemp)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Assigns references, so Me takes over the objects of the discarded temporary. drawcursor is
    ''' not copied and keeps its current value until Init sets it.
    ''' </summary>
    Private Sub copy(ByVal sourceTemp As UISetting)
        Me.welcomebg = sourceTemp.welcomebg
        Me.BGwelcome = sourceTemp.BGwelcome
        Me.welcomemaintitle = sourceTemp.welcomemaintitle
        Me.welcomesecondtitle = sourceTemp.welcomesecondtitle
        Me.welcomemusic = sourceTemp.welcomemusic
        Me.drawbg = sourceTemp.drawbg
        Me.BGdraw = sourceTemp.BGdraw
        Me.drawhitmusic = sourceTemp.drawhitmusic
        Me.drawmaintitle = sourceTemp.drawmaintitle
        Me.drawmusic = sourceTemp.drawmusic
        Me.drawprompt = sourceTemp.drawprompt
        Me.drawsecondtitle = sourceTemp.drawsecondtitle
        Me.drawwaitmusic = sourceTemp.drawwaitmusic
        Me.resultbg = sourceTemp.resultbg
        Me.BGresult = sourceTemp.BGresult
        Me.resultmaintitle = sourceTemp.resultmaintitle
        Me.resultsecondtitle = sourceTemp.resultsecondtitle
        Me.resultmusic = sourceTemp.resultmusic
        Me.awards = sourceTemp.awards
        Me.repeat = sourceTemp.repeat
        Me.drawmode = sourceTemp.drawmode
        Me.audiencenumber = sourceTemp.audiencenumber
        Me.photofolder = sourceTemp.photofolder
        Me.textStyle = sourceTemp.textStyle
        Me.hideStart = sourceTemp.hideStart
        Me.hideEnd = sourceTemp.hideEnd
        Me.license = sourceTemp.license
    End Sub

    ''' <summary>
    ''' Call this after loading, before a drawing session. Missing background images become empty
    ''' strings, and missing music falls back to the bundled wav files under the music folder. Each
    ''' award's results and remaining count are reset, and drawcursor is set to the last award
    ''' index, or -1 when no awards remain.
    ''' </summary>
    Public Sub Init()
        '初始化，对一切不存在文件进行处理
        If Not IO.File.Exists(welcomebg) Then
            welcomebg = ""
        End If
        ' File.Exists returns False for Nothing or an empty path, so an unset path also gets the
        ' default.
        If Not IO.File.Exists(welcomemusic) Then
            welcomemusic = Application.StartupPath + "\music\背景音乐2.wav"
        End If
        If Not IO.File.Exists(drawbg) Then
            drawbg = ""
        End If
        If Not IO.File.Exists(drawwaitmusic) Then
            drawwaitmusic = Application.StartupPath + "\music\开始音乐1.wav"
        End If
        If Not IO.File.Exists(drawmusic) Then
            drawmusic = Application.StartupPath + "\music\滚动音乐2.wav"
        End If
        If Not IO.File.Exists(drawhitmusic) Then
            drawhitmusic = Application.StartupPath + "\music\中奖音乐1.wav"
        End If
        If Not IO.File.Exists(resultbg) Then
            resultbg = ""
        End If
        If Not IO.File.Exists(resultmusic) Then
            resultmusic = Application.StartupPath + "\music\滚动音乐2.wav"
        End If
        Dim j As Integer
        Dim temp As Award
        ' Walking backwards keeps RemoveAt from shifting unvisited items. For example, with 3
        ' awards, removing index 2 leaves indexes 1 and 0 in place.
        For j = awards.awset.Count - 1 To 0 Step -1
            temp = awards.awset(j)
            If temp.supplement Then
                '是否为补充设置，是，删除之
                awards.awset.RemoveAt(j)
            End If
            '抽奖记录置0
            If Not temp.drawresult Is Nothing Then
                temp.drawresult.Clear()
            End If
            ' Every remaining award starts the session with its full quantity available again.
            temp.countleft = temp.total

            If Not System.IO.File.Exists(temp.awardgiftpix) Then
                temp.awardgiftpix = ""
            End If

        Next

        '重新设置drawcursor
        drawcursor = awards.awset.Count - 1

    End Sub

End Class
