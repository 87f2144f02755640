' Defines the data model of a skin and saves or loads it as XML. Skin holds one base record and
' arrays of layer, animation, random, digital and text records. Each record class copies itself
' field by field in Clone, and Skin.Clone combines these into a deep copy. SettingWrite serialises
' the whole tree with XmlSerializer and stamps it "3.0". SettingRead deserialises it and upgrades
' layers from version "1.0" files so that hour-based time types are synchronised.
Imports System.Xml.Serialization
Imports System.IO

Namespace SkinMaker
''' <summary>
''' Values are not in listing order: repeat is 2 while once_every_30_second is 1, and the rest run
''' from 3 to 10. AnimeCondition takes none and repeat directly, so renumbering them changes that
''' enum too.
''' </summary>
Public Enum SCHEDULED_TIME As Integer
    none = 0
    repeat = 2

    once_every_30_second = 1
    once_every_1_minutes = 3
    once_every_5_minutes = 4
    once_every_10_minutes = 5
    once_every_15_minutes = 6
    once_every_30_minutes = 7
    once_every_1_hour = 8
    once = 9
    once_and_start_up = 10
End Enum
''' <summary>
''' Only the first member is numbered and the rest count on from it. So day is 2, week 3, hour12 4,
''' minute 5, seconds 6 and hour24 7. SettingRead tests for 4 and 7, and inserting a member would
''' shift those values.
''' </summary>
Public Enum TIME_TYPE As Integer
    none = 0
    month_and_synchronization = 1
    day_and_synchronization
    week_and_synchronization
    hour12_and_synchronization
    minute_and_synchronization
    seconds_and_synchronization
    hour24_and_synchronization
End Enum

''' <summary>
''' One layer record; LayerTimeType holds a plain integer that SettingRead compares with TIME_TYPE
''' values.
''' </summary>
Public Class SkinStructure
    Public LayerID As String
    Public LayerImageID As String
    Public LayerAnimeID As String
    Public LayerDigitalID As String
    Public LayerTextID As String
    Public LayerAnimeType As Integer
    Public LayerX As Integer
    Public LayerY As Integer
    Public LayerSlideX As Integer
    Public LayerSlide As Integer
    Public LayerTimeStartMonth As Integer
    Public LayerTimeEndMonth As Integer
    Public LayerTimeStartDay As Integer
    Public LayerTimeEndDay As Integer
    Public LayerTimeStartWeek As Integer
    Public LayerTimeEndWeek As Integer
    Public LayerTimeStart As Integer
    Public LayerTimeEnd As Integer
    Public LayerTimeStartMinute As Integer
    Public LayerTimeEndMinute As Integer
    Public LayerTimeType As Integer
    Public LayerTimeRoll As Integer
    Public LayerTimeReverse As Boolean
    Public LayerStartRefresh As Boolean
    Public LayerDigitalConstraint As Boolean
    ''' <summary>
    ''' Set to True by SettingRead for hour-type layers loaded from old files.
    ''' </summary>
    Public LayerSynchronize As Boolean = False
    Public LayerRandomID As String
    Public LayerSoundID As String
    Public LayerSoundType As Integer
    Public LayerInvisible As Boolean
    Public LayerLock As Integer

    ''' <summary>
    ''' The ten time bound fields start at -1, every other number at 0, every Boolean at False and
    ''' every string empty.
    ''' </summary>
    Public Sub New()
        LayerID = ""
        LayerImageID = ""
        LayerAnimeID = ""
        LayerDigitalID = ""
        LayerTextID = ""
        LayerAnimeType = 0
        LayerX = 0
        LayerY = 0
        LayerSlideX = 0
        LayerSlide = 0
        LayerTimeStartMonth = -1
        LayerTimeEndMonth = -1
        LayerTimeStartDay = -1
        LayerTimeEndDay = -1
        LayerTimeStartWeek = -1
        LayerTimeEndWeek = -1
        LayerTimeStart = -1
        LayerTimeEnd = -1
        LayerTimeStartMinute = -1
        LayerTimeEndMinute = -1
        LayerTimeType = 0
        LayerTimeRoll = 0
        LayerTimeReverse = False
        LayerStartRefresh = False
        LayerDigitalConstraint = False
        LayerSynchronize = False
        LayerRandomID = ""
        LayerSoundID = ""
        LayerSoundType = 0
        LayerInvisible = False
        LayerLock = 0
    End Sub
    ''' <summary>
    ''' Copies every field one by one. A field added to the class must also be added here, or clones
    ''' get the constructor default for it.
    ''' </summary>
    Public Function Clone() As SkinStructure
        Dim st As New SkinStructure

        With st
            .LayerAnimeID = LayerAnimeID
            .LayerAnimeType = LayerAnimeType
            .LayerDigitalConstraint = LayerDigitalConstraint
            .LayerDigitalID = LayerDigitalID
            .LayerID = LayerID
            .LayerImageID = LayerImageID
            .LayerRandomID = LayerRandomID
            .LayerSlide = LayerSlide
            .LayerSlideX = LayerSlideX
            .LayerStartRefresh = LayerStartRefresh
            .LayerSynchronize = LayerSynchronize
            .LayerTextID = LayerTextID
            .LayerTimeEnd = LayerTimeEnd
            .LayerTimeEndDay = LayerTimeEndDay
            .LayerTimeEndMinute = LayerTimeEndMinute
            .LayerTimeEndMonth = LayerTimeEndMonth
            .LayerTimeEndWeek = LayerTimeEndWeek
            .LayerTimeReverse = LayerTimeReverse
            .LayerTimeRoll = LayerTimeRoll
            .LayerTimeStart = LayerTimeStart
            .LayerTimeStartDay = LayerTimeStartDay
            .LayerTimeStartMinute = LayerTimeStartMinute
            .LayerTimeStartMonth = LayerTimeStartMonth
            .LayerTimeStartWeek = LayerTimeStartWeek
            .LayerTimeType = LayerTimeType
            .LayerX = LayerX
            .LayerY = LayerY
            .LayerSoundID = LayerSoundID
            .LayerSoundType = LayerSoundType
            .LayerInvisible = LayerInvisible
            .LayerLock = LayerLock
        End With

        Return st
    End Function
End Class

Public Class SkinAnimation
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, because CopyList reads Length first and Clone
    ''' would fail on Nothing.
    ''' </summary>
    Public AnimationImageID() As String = New String() {}
    Public AnimationName As String
    Public MovePoint() As System.Drawing.Point = New Point() {}

    ''' <summary>
    ''' Copying elements gives a deep copy here: strings cannot change and Point is a value type, so
    ''' the new arrays share nothing mutable with this instance.
    ''' </summary>
    Public Function Clone() As SkinAnimation
        Dim sa As New SkinAnimation
        sa.AnimationImageID = Me.CopyList(Me.AnimationImageID)
        sa.AnimationName = Me.AnimationName
        sa.MovePoint = Me.CopyList(Me.MovePoint)
        Return sa
    End Function

    ''' <summary>
    ''' Builds an array of the same length and copies element by element; for an empty input the
    ''' upper bound is -1, which gives an empty result.
    ''' </summary>
    Private Function CopyList(ByVal strList() As String) As String()
        Dim Cnt As Integer
        Dim st As String
        Dim str(strList.Length - 1) As String


        Cnt = 0
        For Each st In strList
            str(Cnt) = st
            Cnt += 1
        Next

        Return str
    End Function
    Private Function CopyList(ByVal strList() As Point) As Point()
        Dim Cnt As Integer
        Dim st As Point
        Dim str(strList.Length - 1) As Point


        Cnt = 0
        For Each st In strList
            str(Cnt) = st
            Cnt += 1
        Next

        Return str
    End Function
End Class

Public Class SkinRandom
    ''' <summary>
    ''' Starts empty for the same reason as AnimationImageID: CopyList needs an array, not Nothing.
    ''' </summary>
    Public RandomImageID() As String = New String() {}
    Public RandomName As String
    Public RandomType As Integer = 0

    ''' <summary>
    ''' Same copy pattern as SkinAnimation.Clone, so the image list must not be Nothing.
    ''' </summary>
    Public Function Clone() As SkinRandom
        Dim sa As New SkinRandom
        sa.RandomImageID = Me.CopyList(Me.RandomImageID)
        sa.RandomName = Me.RandomName
        sa.RandomType = Me.RandomType
        Return sa
    End Function

    Private Function CopyList(ByVal strList() As String) As String()
        Dim Cnt As Integer
        Dim st As String
        Dim str(strList.Length - 1) As String


        Cnt = 0
        For Each st In strList
            str(Cnt) = st
            Cnt += 1
        Next

        Return str
    End Function
End Class

Public Class SkinText
    ''' <summary>
    ''' Line breaks are normalised only when the value holds no CRLF at all. "a" &amp; vbLf &amp;
    ''' "b" becomes "a" &amp; vbCrLf &amp; "b", but a value that already contains one CRLF keeps any
    ''' bare LF. A Nothing value fails at IndexOf, so callers must pass a string.
    ''' </summary>
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            If value.IndexOf(vbCrLf) = -1 Then
                value = value.Replace(vbLf, vbCrLf)
            End If
            _Text = value
        End Set
    End Property

    Private _Text As String
    Public FontName As String
    Public FontSize As Integer
    Public FontBold As Boolean
    Public FontItalic As Boolean
    Public FontColor As Integer
    Public TextName As String

    Public Sub New()
        ' Assigned through the property so even the initial value passes through the line break
        ' rule.
        Me.Text = ""
        FontName = "ＭＳ Ｐゴシック"
        FontSize = 12
        FontBold = False
        FontItalic = False
        FontColor = 0
        TextName = ""
    End Sub
    Public Function Clone() As SkinText
        Dim st As New SkinText
        st.FontBold = Me.FontBold
        st.FontColor = Me.FontColor
        st.FontItalic = Me.FontItalic
        st.FontName = Me.FontName
        st.FontSize = Me.FontSize
        st.TextName = Me.TextName
        ' Passes through the setter again; the stored text is already normalised, so the copy
        ' keeps the same text.
        st.Text = Me.Text
        Return st
    End Function
End Class

Public Class SkinDigital
    Public DigitalImage_1ID As String
    Public DigitalImage_2ID As String
    Public DigitalImage_3ID As String
    Public DigitalImage_4ID As String
    Public DigitalImage_5ID As String
    Public DigitalImage_6ID As String
    Public DigitalImage_7ID As String
    Public DigitalImage_8ID As String
    Public DigitalImage_9ID As String
    Public DigitalImage_0ID As String
    Public DigitalImage_SlashID As String
    Public DigitalImage_DotID As String
    Public DigitalImage_ColonID As String
    Public DigitalImage_MondayID As String
    Public DigitalImage_TuesdayID As String
    Public DigitalImage_WednesdayID As String
    Public DigitalImage_ThursdayID As String
    Public DigitalImage_FridayID As String
    Public DigitalImage_SaturdayID As String
    Public DigitalImage_SundayID As String
    Public DateLock As Boolean
    Public TimeLock As Boolean
    Public WeekLock As Boolean
    Public Display_Year4 As Boolean
    Public Display_Year3 As Boolean
    Public Display_Year2 As Boolean
    Public Display_Year1 As Boolean
    Public Display_Slash1 As Boolean
    Public Display_Month2 As Boolean
    Public Display_Month1 As Boolean
    Public Display_Slash2 As Boolean
    Public Display_Day2 As Boolean
    Public Display_Day1 As Boolean
    Public Display_Hour2 As Boolean
    Public Display_Hour1 As Boolean
    Public Display_Colon2 As Boolean
    Public Display_Minute2 As Boolean
    Public Display_Minute1 As Boolean
    Public Display_Colon1 As Boolean
    Public Display_Second2 As Boolean
    Public Display_Second1 As Boolean
    Public DigitalName As String
    Public ZeroFormatType As Integer

    Public Sub New()
        DigitalImage_1ID = ""
        DigitalImage_2ID = ""
        DigitalImage_3ID = ""
        DigitalImage_4ID = ""
        DigitalImage_5ID = ""
        DigitalImage_6ID = ""
        DigitalImage_7ID = ""
        DigitalImage_8ID = ""
        DigitalImage_9ID = ""
        DigitalImage_0ID = ""
        ' The three separator IDs default to "Dummy" while digit and weekday IDs default to empty,
        ' and every Display flag starts True.
        DigitalImage_SlashID = "Dummy"
        DigitalImage_DotID = "Dummy"
        DigitalImage_ColonID = "Dummy"
        DigitalImage_MondayID = ""
        DigitalImage_TuesdayID = ""
        DigitalImage_WednesdayID = ""
        DigitalImage_ThursdayID = ""
        DigitalImage_FridayID = ""
        DigitalImage_SaturdayID = ""
        DigitalImage_SundayID = ""
        DateLock = False
        TimeLock = False
        WeekLock = False
        Display_Year4 = True
        Display_Year3 = True
        Display_Year2 = True
        Display_Year1 = True
        Display_Slash1 = True
        Display_Month2 = True
        Display_Month1 = True
        Display_Slash2 = True
        Display_Day2 = True
        Display_Day1 = True
        Display_Hour2 = True
        Display_Hour1 = True
        Display_Colon2 = True
        Display_Minute2 = True
        Display_Minute1 = True
        Display_Colon1 = True
        Display_Second2 = True
        Display_Second1 = True
        ZeroFormatType = 0
    End Sub
    ''' <summary>
    ''' Copies all fields. DigitalName is not set by the constructor, so a fresh instance clones it
    ''' as Nothing.
    ''' </summary>
    Public Function Clone() As SkinDigital
        Dim sd As New SkinDigital

        With sd
            .DateLock = Me.DateLock
            .DigitalImage_0ID = Me.DigitalImage_0ID
            .DigitalImage_1ID = Me.DigitalImage_1ID
            .DigitalImage_2ID = Me.DigitalImage_2ID
            .DigitalImage_3ID = Me.DigitalImage_3ID
            .DigitalImage_4ID = Me.DigitalImage_4ID
            .DigitalImage_5ID = Me.DigitalImage_5ID
            .DigitalImage_6ID = Me.DigitalImage_6ID
            .DigitalImage_7ID = Me.DigitalImage_7ID
            .DigitalImage_8ID = Me.DigitalImage_8ID
            .DigitalImage_9ID = Me.DigitalImage_9ID
            .DigitalImage_ColonID = Me.DigitalImage_ColonID
            .DigitalImage_DotID = Me.DigitalImage_DotID
            .DigitalImage_FridayID = Me.DigitalImage_FridayID
            .DigitalImage_MondayID = Me.DigitalImage_MondayID
            .DigitalImage_SaturdayID = Me.DigitalImage_SaturdayID
            .DigitalImage_SlashID = Me.DigitalImage_SlashID
            .DigitalImage_SundayID = Me.DigitalImage_SundayID
            .DigitalImage_ThursdayID = Me.DigitalImage_ThursdayID
            .DigitalImage_TuesdayID = Me.DigitalImage_TuesdayID
            .DigitalImage_WednesdayID = Me.DigitalImage_WednesdayID
            .DigitalName = Me.DigitalName
            .Display_Colon1 = Me.Display_Colon1
            .Display_Colon2 = Me.Display_Colon2
            .Display_Day1 = Me.Display_Day1
            .Display_Day2 = Me.Display_Day2
            .Display_Hour1 = Me.Display_Hour1
            .Display_Hour2 = Me.Display_Hour2
            .Display_Minute1 = Me.Display_Minute1
            .Display_Minute2 = Me.Display_Minute2
            .Display_Month1 = Me.Display_Month1
            .Display_Month2 = Me.Display_Month2
            .Display_Second1 = Me.Display_Second1
            .Display_Second2 = Me.Display_Second2
            .Display_Slash1 = Me.Display_Slash1
            .Display_Slash2 = Me.Display_Slash2
            .Display_Year1 = Me.Display_Year1
            .Display_Year2 = Me.Display_Year2
            .Display_Year3 = Me.Display_Year3
            .Display_Year4 = Me.Display_Year4
            .TimeLock = Me.TimeLock
            .WeekLock = Me.WeekLock
            .ZeroFormatType = Me.ZeroFormatType
        End With

        Return sd
    End Function
End Class

Public Class SkinBase
    ''' <summary>
    ''' Strings default to empty and the two size fields to 0, so Clone never copies a Nothing
    ''' string from a new instance.
    ''' </summary>
    Public SkinPass As String = ""
    Public SkinName As String = ""
    Public SkinCreator As String = ""
    Public SkinImageSizeWidth As Integer
    Public SkinImageSizeHeight As Integer
    Public HomePageURL As String = ""
    Public Function Clone() As SkinBase
        Dim sb As New SkinBase

        With sb
            .HomePageURL = Me.HomePageURL
            .SkinCreator = Me.SkinCreator
            .SkinImageSizeHeight = Me.SkinImageSizeHeight
            .SkinImageSizeWidth = Me.SkinImageSizeWidth
            .SkinName = Me.SkinName
            .SkinPass = Me.SkinPass
        End With

        Return sb
    End Function
End Class

Public Class Skin
    Public Property SkinVersion() As String
        Get
            Return _SkinVersion
        End Get
        Set(ByVal value As String)
            _SkinVersion = value
        End Set
    End Property

    ''' <summary>
    ''' The initialiser sets "1.1", but the constructor body runs after it and sets "1.0", so a new
    ''' Skin reports "1.0". XmlSerializer creates objects through that constructor, so a file
    ''' without a SkinVersion element also reads as "1.0".
    ''' </summary>
    Private _SkinVersion As String = "1.1"
    Public Property Skins() As SkinStructure()
        Get
            Return _Skins
        End Get
        Set(ByVal value As SkinStructure())
            _Skins = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinStructure))> _
    Private _Skins() As SkinStructure
    Public Property Random() As SkinRandom()
        Get
            Return _Random
        End Get
        Set(ByVal value As SkinRandom())
            _Random = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinRandom))> _
    Private _Random() As SkinRandom = New SkinRandom() {}

    Public Property Animation() As SkinAnimation()
        Get
            Return _Animation
        End Get
        Set(ByVal value As SkinAnimation())
            _Animation = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinAnimation))> _
    Private _Animation() As SkinAnimation
    Public Property Digital() As SkinDigital()
        Get
            Return _Digital
        End Get
        Set(ByVal value As SkinDigital())
            _Digital = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinDigital))> _
    Private _Digital() As SkinDigital

    Public Property Base() As SkinBase
        Get
            Return _Base
        End Get
        Set(ByVal value As SkinBase)
            _Base = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinBase))> _
    Private _Base As SkinBase
    Public Property Text() As SkinText()
        Get
            Return _Text
        End Get
        Set(ByVal value As SkinText())
            _Text = value
        End Set
    End Property

    <XmlArrayItem(GetType(SkinText))> _
    Private _Text As SkinText()

    Public Sub New()
        SkinVersion = "1.0"
    End Sub
    ''' <summary>
    ''' Deep copy: Base and every element of the five arrays are cloned. Base and the Animation,
    ''' Digital, Random and Skins arrays must be set, since their copies read members without a
    ''' Nothing check. Text may be Nothing and stays Nothing. The result is returned as Object, so
    ''' callers cast it to Skin.
    ''' </summary>
    Public Function Clone() As Object
        Dim s As New Skin
        s.Base = Me.Base.Clone()
        s.SkinVersion = Me.SkinVersion
        s.Animation = Me.CopyList(Me.Animation)
        s.Digital = Me.CopyList(Me.Digital)
        s.Random = Me.CopyList(Me.Random)
        s.Skins = Me.CopyList(Me.Skins)
        s.Text = Me.CopyList(Me.Text)
        Return s
    End Function
    ''' <summary>
    ''' Each element is replaced by its own Clone, so the copy shares no records with the source;
    ''' every element must be set, since Clone is called on it.
    ''' </summary>
    Private Function CopyList(ByVal strList() As SkinAnimation) As SkinAnimation()
        Dim Cnt As Integer
        Dim st As SkinAnimation
        Dim str(strList.Length - 1) As SkinAnimation


        Cnt = 0
        For Each st In strList
            str(Cnt) = st.Clone
            Cnt += 1
        Next

        Return str
    End Function
    Private Function CopyList(ByVal strList() As SkinDigital) As SkinDigital()
        Dim Cnt As Integer
        Dim st As SkinDigital
        Dim str(strList.Length - 1) As SkinDigital


        Cnt = 0
        For Each st In strList
            str(Cnt) = st.Clone
            Cnt += 1
        Next

        Return str
    End Function
    Private Function CopyList(ByVal strList() As SkinRandom) As SkinRandom()
        Dim Cnt As Integer
        Dim st As SkinRandom
        Dim str(strList.Length - 1) As SkinRandom


        Cnt = 0
        For Each st In strList
            str(Cnt) = st.Clone
            Cnt += 1
        Next

        Return str
    End Function
    Private Function CopyList(ByVal strList() As SkinStructure) As SkinStructure()
        Dim Cnt As Integer
        Dim st As SkinStructure
        Dim str(strList.Length - 1) As SkinStructure


        Cnt = 0
        For Each st In strList
            str(Cnt) = st.Clone
            Cnt += 1
        Next

        Return str
    End Function
    Private Function CopyList(ByVal strList() As SkinText) As SkinText()
        ' Only this overload accepts a missing array, returning Nothing for it instead of an empty
        ' array.
        If IsNothing(strList) Then
            Return Nothing
        End If
        Dim Cnt As Integer
        Dim st As SkinText
        Dim str(strList.Length - 1) As SkinText

        Cnt = 0
        For Each st In strList
            str(Cnt) = st.Clone
            Cnt += 1
        Next

        Return str
    End Function

    Public Sub SettingWrite(ByVal strPath)
        ' Stamps the version on this instance before writing, so after saving it reports "3.0" and
        ' a later SettingRead of the file skips the old-format upgrade. FileMode.Create replaces
        ' any existing file.
        SkinVersion = "3.0"
        Dim ThisSerializer As New XmlSerializer(GetType(Skin))
        Dim fs As New FileStream(strPath, FileMode.Create)
        ThisSerializer.Serialize(fs, Me)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Returns a new Skin rather than filling Me. If opening or deserialising throws, the error is
    ''' swallowed and the default Skin is returned; its Skins is Nothing, so the upgrade below is
    ''' skipped.
    ''' </summary>
    Public Function SettingRead(ByVal strFile As String) As Skin
        Dim ThisSerializer As New XmlSerializer(GetType(Skin))
        Dim Cnt As Integer
        Dim fs As FileStream
        Dim strC As New Skin

        ''XMLファイルを開く
        Try
            fs = New FileStream(strFile, FileMode.Open)
            strC = CType(ThisSerializer.Deserialize(fs), Skin)
            ''XMLファイルを閉じる
            fs.Close()
        Catch
            If fs IsNot Nothing Then fs.Close()
        End Try
        ' Upgrade for first-format files: version "1.0", which is also what a missing element
        ' leaves, or Nothing. Each layer whose LayerTimeType is 4 (hour12) or 7 (hour24) gets
        ' LayerSynchronize set True. A layer with type 5, for example, stays as read. Files saved
        ' by SettingWrite carry "3.0" and are not touched.
        If (strC.SkinVersion = "1.0" Or IsNothing(strC.SkinVersion)) And Not IsNothing(strC.Skins) Then
            For Cnt = 0 To (strC.Skins.Length - 1)
                If (strC.Skins(Cnt).LayerTimeType = TIME_TYPE.hour12_and_synchronization) Or (strC.Skins(Cnt).LayerTimeType = TIME_TYPE.hour24_and_synchronization) Then
                    strC.Skins(Cnt).LayerSynchronize = True
                End If
            Next
        End If

        Return strC
    End Function
End Class
End Namespace

Namespace SkinMaker.SkinXML
''' <summary>
''' The two animation types that frmPreview.setSkin tells apart: no animation and the loop.
''' </summary>
Public Enum AnimeCondition As Integer
    ''' <summary>
    ''' Each member takes its number from SCHEDULED_TIME, giving 0 and 2, so values convert between
    ''' the two enums unchanged.
    ''' </summary>
    DactivityAnime = SCHEDULED_TIME.none
    LoopAnime = SCHEDULED_TIME.repeat
End Enum
End Namespace
