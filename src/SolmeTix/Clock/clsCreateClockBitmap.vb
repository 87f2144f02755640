' Builds each frame of a layered clock skin as a bitmap. Callers hand over layers and lookup
' tables through setXml, setImage, setSound and setAnimation, then call setTime, which precomputes
' every angle through setRad, and then Flip. Flip walks the layers in array order, hides those
' outside their time windows, picks each image (stored picture, generated date, time, weekday or
' text, animation frame or random pick), may play a scheduled sound, and draws it rotated onto a
' new canvas. The time seen by the previous Flip is kept so sounds and random picks fire once per
' change, and two read-and-clear flags report layer changes and the end of start-up.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System
Imports System.Math
Imports System.Collections
Imports System.Drawing.Imaging
Namespace SkinMaker.SolmeTix.Clock
''' <summary>
''' Flip compares each layer's LayerSoundType and LayerAnimeType with these numbers, so the values
''' carry the meaning, not the order they are listed in. Repeat is the only value tested against the
''' animation type; the interval and once values are tested against the sound schedule.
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
'アニメーション処理
Public Class clsCreateClockBitmap
    ''' <summary>
    ''' Layers in drawing order: Flip paints index 0 first, so later entries cover earlier ones.
    ''' setXml replaces this array and resizes the per-layer arrays below to match it.
    ''' </summary>
    Private SkinXml() As SkinStructure = {}
    ''' <summary>
    ''' Lookup tables keyed by the animation, digital, text and random IDs that a layer names;
    ''' setXml replaces them by reference.
    ''' </summary>
    Private AnimeXml As New Hashtable
    Private DigitalXml As New Hashtable
    Private TextXml As New Hashtable
    Private BaseXml As New SkinBase
    Private RandomXml As New Hashtable
    ''' <summary>
    ''' Images and sounds keyed by ID, each value reached late-bound through its Obj member. Flip
    ''' clones an image before altering it, while digit glyphs are only read and the weekday image
    ''' is copied before use.
    ''' </summary>
    Private SkinImg As New Hashtable
    Private SkinSnd As New Hashtable
    ''' <summary>
    ''' Current time, set by setTime. intWeek counts from 0 for Sunday, matching the weekday table
    ''' in CreateWeekBitmap.
    ''' </summary>
    Private intYear As Integer
    Private intMonth As Integer
    Private intWeek As Integer
    Private intDay As Integer
    Private intHour As Integer
    Private intMinute As Integer
    Private intSecond As Integer
    Private intMilliseconds As Integer
    ''' <summary>
    ''' Time seen by the last Flip, written at its end. Comparing these with the current fields lets
    ''' sounds and random picks fire once per change rather than once per frame; setStartUp writes
    ''' -1 into intOldSecond to force a change.
    ''' </summary>
    Private intOldYear As Integer
    Private intOldMonth As Integer
    Private intOldWeek As Integer
    Private intOldDay As Integer
    Private intOldHour As Integer
    Private intOldMinute As Integer
    Private intOldSecond As Integer
    Private intOldMilliseconds As Integer
    Private intBaseSize As Integer
    ''' <summary>
    ''' When one of these is True, Flip skips date, time or weekday layers whose
    ''' LayerDigitalConstraint is False; constrained layers ignore these flags.
    ''' </summary>
    Private flgDateDisplay As Boolean = True
    Private flgTimeDisplay As Boolean = True
    Private flgWeekDisplay As Boolean = True
    ''' <summary>
    ''' Current animation frame indexes. The normal table is keyed by a layer's LayerAnimeType, with
    ''' -1 meaning no frame; the loop table is keyed by layer index and serves layers of type
    ''' repeat.
    ''' </summary>
    Private intAnimationListNormal As New Hashtable
    Private intAnimationListLoop As New Hashtable
    ''' <summary>
    ''' Adds milliseconds to the second angle. It is read only inside setRad, so a change shows
    ''' after the next setTime.
    ''' </summary>
    Private flgSmooth As Boolean = False
    ''' <summary>
    ''' Angles in degrees for each time unit, written by setRad. The plain ones move a whole unit at
    ''' a time; the Syn ones add the fraction of the next smaller unit so a hand moves between
    ''' marks.
    ''' </summary>
    Private douMonthRad As Double = 0
    Private douWeekRad As Double = 0
    Private douDayRad As Double = 0
    Private douHour24Rad As Double = 0
    Private douHourRad As Double = 0
    Private douMinuteRad As Double = 0
    Private douSecondRad As Double = 0
    Private douMonthRadSyn As Double = 0
    Private douWeekRadSyn As Double = 0
    Private douDayRadSyn As Double = 0
    Private douHour24RadSyn As Double = 0
    Private douHourRadSyn As Double = 0
    Private douMinuteRadSyn As Double = 0
    Private douSecondRadSyn As Double = 0
    ''' <summary>
    ''' When True, Flip skips drawing rotating layers of the seconds type; their sound and random
    ''' steps still run.
    ''' </summary>
    Private flgDisableSecondHand As Boolean = False
    Private flgPlaySound As Boolean = True
    Private flgClarity As Boolean = False
    Private strClarityLayerID As String = ""
    Private flgAuxiliaryLine As Boolean = False
    Private strAuxiliaryLineLayerID As String = ""
    ''' <summary>
    ''' The image index each random layer last drew, keyed by LayerID. setXml starts it empty, so
    ''' every random layer draws anew after a reload.
    ''' </summary>
    Private hasRandomList As Hashtable
    ''' <summary>
    ''' Per-layer visibility from the time windows, sized one past the last layer index. flgOldDisp
    ''' holds the previous Flip's result so a switch can be detected; LayerDisplayStatus is written
    ''' only when one happens.
    ''' </summary>
    Private LayerDisplayStatus() As Boolean = {}
    Private flgOldDisp() As Boolean = {}
    ''' <summary>
    ''' Raised by Flip when a layer's time window opens and by the start-up setters when start-up
    ''' ends; it also triggers the once sounds. getLayerChange reads and clears it.
    ''' </summary>
    Private flgLayerChange As Boolean = False
    ''' <summary>
    ''' While flgStartUp is True, Flip plays no sounds and shows no animation frames.
    ''' flgStartUpAftermath marks the end of start-up and holds back once sounds until
    ''' getStartUpAftermath clears it.
    ''' </summary>
    Private flgStartUp As Boolean = False
    Private flgStartUpAftermath As Boolean = False
    ''' <summary>
    ''' Setting the time here means the angles are valid even if Flip runs before the first setTime.
    ''' </summary>
    Public Sub New()
        Call setTime(Date.Now)
    End Sub
    ''' <summary>
    ''' Hashtable.Clone is a shallow copy: the caller may later add or remove entries without
    ''' affecting this class, but the image objects themselves are shared.
    ''' </summary>
    Public Sub New(ByVal img As Hashtable)
        SkinImg = CType(img.Clone(), Hashtable)
        Call setTime(Date.Now)
    End Sub
    Public Sub setImage(ByVal img As Hashtable)
        SkinImg = CType(img.Clone(), Hashtable)
    End Sub
    ''' <summary>
    ''' Returns the internal table itself, so a caller's changes to it reach Flip.
    ''' </summary>
    Public Function getImage() As Hashtable
        Return SkinImg
    End Function
    Public Sub setSound(ByVal snd As Hashtable)
        SkinSnd = CType(snd.Clone(), Hashtable)
    End Sub
    Public Function getSound() As Hashtable
        Return SkinSnd
    End Function
    ''' <summary>
    ''' Stores the tables by reference, not as copies. Resetting hasRandomList makes every random
    ''' layer pick again. ReDim keeps flgOldDisp and LayerDisplayStatus one longer than the layer
    ''' array, which Flip's per-index reads rely on; the new arrays start all False, so the next
    ''' Flip reports every visible layer as newly shown.
    ''' </summary>
    Public Sub setXml(ByVal SkinXmlP() As SkinStructure, ByVal AnimeXmlP As Hashtable, ByVal DigitalXmlP As Hashtable, ByVal TextXmlP As Hashtable, ByVal RandomXmlP As Hashtable, ByVal BaseXmlP As SkinBase)
        SkinXml = SkinXmlP
        AnimeXml = AnimeXmlP
        DigitalXml = DigitalXmlP
        TextXml = TextXmlP
        RandomXml = RandomXmlP
        BaseXml = BaseXmlP
        hasRandomList = New Hashtable
        ReDim LayerDisplayStatus(SkinXml.Length)
        ReDim flgOldDisp(SkinXml.Length)
    End Sub
    ''' <summary>
    ''' Replaces only the layers; the tables and base settings given earlier stay as they were.
    ''' </summary>
    Public Sub setXml(ByVal SkinXmlP() As SkinStructure)
        SkinXml = SkinXmlP
        hasRandomList = New Hashtable
        ReDim LayerDisplayStatus(SkinXml.Length)
        ReDim flgOldDisp(SkinXml.Length)
    End Sub
    ''' <summary>
    ''' Swaps in tmpLayer for every layer whose LayerID equals strLayerName; with no match nothing
    ''' changes. The per-layer arrays need no resize, because the layer count stays the same.
    ''' </summary>
    Public Sub setTemporaryLayer(ByVal tmpLayer As SkinStructure, ByVal strLayerName As String)
        For i As Integer = 0 To SkinXml.Length - 1
            Dim tmpSkinXml As SkinStructure = SkinXml(i)
            If tmpSkinXml.LayerID = strLayerName Then
                SkinXml(i) = tmpLayer
            End If
        Next
    End Sub
    Public Sub setBaseSize(ByVal intBaseSizeP As Integer)
        intBaseSize = intBaseSizeP
    End Sub
    Public Sub setDigitalStatus(ByVal flgDateDisplayP As Boolean, ByVal flgTimeDisplayP As Boolean, ByVal flgWeekDisplayP As Boolean)
        flgDateDisplay = flgDateDisplayP
        flgTimeDisplay = flgTimeDisplayP
        flgWeekDisplay = flgWeekDisplayP
    End Sub
    ''' <summary>
    ''' Stored by reference, so the caller can advance frame indexes in its own tables between Flip
    ''' calls without calling this again.
    ''' </summary>
    Public Sub setAnimation(ByVal intAnimationListNormalP As Hashtable, ByVal intAnimationListP As Hashtable)
        intAnimationListNormal = intAnimationListNormalP
        intAnimationListLoop = intAnimationListP
    End Sub
    ''' <summary>
    ''' Ending start-up sets intOldSecond to -1, so the inner Flip treats the current second as new.
    ''' That Flip's bitmap is released unused. Afterwards getLayerChange returns True.
    ''' </summary>
    Public Sub setStartUp(ByVal flgStartUpP As Boolean)
        flgStartUp = flgStartUpP
        If flgStartUpP = False Then
            intOldSecond = -1
            flgStartUpAftermath = True
            Flip().Dispose()
        End If
        ' Assigned after the inner Flip, so it replaces whatever that Flip raised; entering
        ' start-up clears any pending change.
        flgLayerChange = Not flgStartUpP
    End Sub
    ''' <summary>
    ''' Like setStartUp, but intOldSecond keeps the last Flip's value. The inner Flip therefore
    ''' plays per-second sounds and redraws per-second random picks only if the second has moved on
    ''' since then.
    ''' </summary>
    Public Sub setStartUpSP(ByVal flgStartUpP As Boolean)
        flgStartUp = flgStartUpP
        If flgStartUpP = False Then
            flgStartUpAftermath = True
            Flip().Dispose()
        End If
        flgLayerChange = Not flgStartUpP
    End Sub
    ''' <summary>
    ''' Smoothing takes effect only at the next setTime or setRad, because Flip reads precomputed
    ''' angles.
    ''' </summary>
    Public Sub setEtcSettings(ByVal flgSmoothP As Boolean, ByVal flgPlaySoundP As Boolean)
        flgSmooth = flgSmoothP
        flgPlaySound = flgPlaySoundP
    End Sub
    Public Sub setDisableSecondHand(ByVal flgDisableSecondHandP As Boolean)
        flgDisableSecondHand = flgDisableSecondHandP
    End Sub
    ''' <summary>
    ''' Read-and-clear: a second call returns False unless a Flip or a start-up setter has raised
    ''' the flag in between.
    ''' </summary>
    Public Function getLayerChange() As Boolean
        Dim flgLayerChangeLocal As Boolean = flgLayerChange
        flgLayerChange = False
        Return flgLayerChangeLocal
    End Function
    ''' <summary>
    ''' Also read-and-clear. Until a caller reads it, Flip keeps holding back once sounds.
    ''' </summary>
    Public Function getStartUpAftermath() As Boolean
        Dim flgStartUpAftermathLocal As Boolean = flgStartUpAftermath
        flgStartUpAftermath = False
        Return flgStartUpAftermathLocal
    End Function
    ''' <summary>
    ''' intWeek must be 0 to 6, with 0 for Sunday, because CreateWeekBitmap indexes by it; intHour
    ''' runs 0 to 23. The angles are recomputed at full scale.
    ''' </summary>
    Public Sub setTime(ByVal intYearP As Integer, ByVal intMonthP As Integer, ByVal intWeekP As Integer, ByVal intDayP As Integer, ByVal intHourP As Integer, ByVal intMinuteP As Integer, ByVal intSecondP As Integer, ByVal intMillisecondsP As Integer)
        intYear = intYearP
        intMonth = intMonthP
        intWeek = intWeekP
        intDay = intDayP
        intHour = intHourP
        intMinute = intMinuteP
        intSecond = intSecondP
        intMilliseconds = intMillisecondsP
        Call setRad(100)
    End Sub
    ''' <summary>
    ''' DayOfWeek converts to 0 for Sunday through 6 for Saturday, the range CreateWeekBitmap
    ''' expects.
    ''' </summary>
    Public Sub setTime(ByVal dat As Date)
        intYear = dat.Year
        intMonth = dat.Month
        intWeek = dat.DayOfWeek
        intDay = dat.Day
        intHour = dat.Hour
        intMinute = dat.Minute
        intSecond = dat.Second
        intMilliseconds = dat.Millisecond
        Call setRad(100)
    End Sub
    ''' <summary>
    ''' intPercent, where 100 means full, scales every angle between a rest position and its true
    ''' value, so a caller can sweep the hands in over several frames. At 0 the hands rest at -180,
    ''' while month, day and week rest at 0.
    ''' </summary>
    Public Sub setRad(ByVal intPercent As Double)
        Dim intNeoHour As Integer
        Dim intNeoHour24 As Integer
        Dim flgS As Boolean = False
        Dim flgM As Boolean = False
        Dim flgH As Boolean = False
        Dim flgH2 As Boolean = False

        intPercent = intPercent / 100

        intNeoHour = intHour
        intNeoHour24 = intHour
        Dim intNeoMin As Integer = intMinute
        Dim intNeoSec As Integer = intSecond

        ' Hour, minute, second and 24-hour values past halfway are mirrored and their sweep
        ' direction reversed, so below full scale each hand travels the shorter way from -180. At
        ' full scale the position is unchanged: 9 o'clock folds to 3 with flgH, giving -3*30-180 =
        ' -270, which equals 9*30-180 = 90 modulo 360.
        If intNeoHour >= 12 Then
            intNeoHour = intNeoHour - 12
        End If
        If intNeoHour24 >= 12 Then
            intNeoHour24 = 12 - (intNeoHour24 - 12)
            flgH2 = True
        End If
        If intNeoHour >= 6 Then
            intNeoHour = 6 - (intNeoHour - 6)
            flgH = True
        End If
        If intNeoMin >= 30 Then
            intNeoMin = 30 - (intNeoMin - 30)
            flgM = True
        End If

        If intNeoSec >= 30 Then
            intNeoSec = 30 - (intNeoSec - 30)
            flgS = True
        End If

        ' Month, day and week are not folded, and the scale factor multiplies the -180 offset too.
        ' March at full scale gives 360*3/12-180 = -90. The day angle divides by 31 in every
        ' month.
        douMonthRad = (360 * intMonth / 12 - 180) * intPercent
        douDayRad = (360 * intDay / 31 - 180) * intPercent
        douWeekRad = (360 * intWeek / 7 - 180) * intPercent

        ' The expression reduces to plus or minus intPercent*30 per hour, minus 180; 3 o'clock at
        ' full scale gives -90.
        douHourRad = 360 * intNeoHour / 12 / 360 * (IIf(flgH, -1 * intPercent, intPercent) * 360) - 180
        douMinuteRad = 360 * intNeoMin / 60 / 360 * (IIf(flgM, -1 * intPercent, intPercent) * 360) - 180

        If flgSmooth = True Then
            ' When the second was mirrored, the milliseconds are subtracted as well. For example,
            ' 45.5 s folds to 15 s, and (15000-500)/60000*360 = 87; negated that gives -267, which
            ' equals 45.5*6-180 = 93 modulo 360.
            douSecondRad = 360 * (intNeoSec * 1000 + IIf(flgS, -1 * intMilliseconds, intMilliseconds)) / 60000 / 360 * (IIf(flgS, -1 * intPercent, intPercent) * 360) - 180
        Else
            douSecondRad = 360 * intNeoSec / 60 / 360 * (IIf(flgS, -1 * intPercent, intPercent) * 360) - 180
        End If

        ' 18:00 folds to 6 with flgH2, giving -6*15-180 = -270, which equals 18*15-180 = 90 modulo
        ' 360.
        douHour24Rad = 360 * intNeoHour24 / 24 / 360 * (IIf(flgH2, -1 * intPercent, intPercent) * 360) - 180


        ' Each Syn angle adds the next smaller unit, taken unfolded and scaled. Each minute moves
        ' the hour 0.5 degrees (360/720), so 3:30 gives -90+15 = -75. The divisors 372, 744 and
        ' 168 are 12*31, 31*24 and 7*24. Seconds get nothing added.
        douMonthRadSyn = douMonthRad + 360 * intDay / 372 * intPercent
        douDayRadSyn = douDayRad + 360 * intHour / 744 * intPercent
        douWeekRadSyn = douWeekRad + 360 * intHour / 168 * intPercent
        douHourRadSyn = douHourRad + 360 * intMinute / 720 * intPercent
        douMinuteRadSyn = douMinuteRad + 360 * intSecond / 3600 * intPercent
        douHour24RadSyn = douHour24Rad + 360 * intMinute / 1440 * intPercent
        douSecondRadSyn = douSecondRad
    End Sub
    ''' <summary>
    ''' strClarityLayerIDP names the one layer left at full opacity; while flgClarityP is True,
    ''' every other layer is faded.
    ''' </summary>
    Public Sub setClarity(ByVal flgClarityP As Boolean, ByVal strClarityLayerIDP As String)
        flgClarity = flgClarityP
        strClarityLayerID = strClarityLayerIDP
    End Sub
    Public Sub setAuxiliaryLine(ByVal flgAuxiliaryLineP As Boolean, ByVal strAuxiliaryLineLayerIDP As String)
        flgAuxiliaryLine = flgAuxiliaryLineP
        strAuxiliaryLineLayerID = strAuxiliaryLineLayerIDP
    End Sub
    ''' <summary>
    ''' Returns a new canvas-size bitmap that the caller must dispose. Each layer is checked against
    ''' its time windows, then its image is chosen, possibly replaced by an animation frame or
    ''' random pick, faded or outlined for editing, rotated by its time angle and drawn. Sounds and
    ''' random picks compare against the last Flip's time, which is updated at the end, so calling
    ''' twice for the same second plays no sound the second time.
    ''' </summary>
    Public Function Flip() As Bitmap
        Dim intSkinIndex As Integer = 0
        ' The center is half the canvas size, rounded by CInt, and is the origin that LayerX and
        ' LayerY offset from.
        Dim intCenterX As Integer = CInt(BaseXml.SkinImageSizeWidth / 2)
        Dim intCenterY As Integer = CInt(BaseXml.SkinImageSizeHeight / 2)
        Dim bmpDest As New Bitmap(BaseXml.SkinImageSizeWidth, BaseXml.SkinImageSizeHeight)
        Dim gDraw As Graphics = Graphics.FromImage(bmpDest)
        For intSkinIndex = 0 To SkinXml.Length - 1
            Dim tmpSkinXml As SkinStructure = SkinXml(intSkinIndex)
            Dim flgDisplayImage As Boolean = True
            Dim intAnimeX As Integer = 0
            Dim intAnimeY As Integer = 0
            Dim flgMonth0, flgDay0, flgWeek0, flgHour0, flgMinute0, flgSecond0 As Boolean
            Dim flgMonth1, flgMonth2, flgMonth3, flgDay1, flgDay2, flgDay3 As Boolean
            Dim flgWeek1, flgWeek2, flgWeek3, flgHour1, flgHour2, flgHour3 As Boolean
            Dim flgMinute1, flgMinute2, flgMinute3, flgSecond1, flgSecond2, flgSecond3 As Boolean

            ' A unit's window applies only when neither end is -1. The start is included and the
            ' end excluded; a start above the end wraps, so hours 22 to 6 pass at 23 (flgHour2)
            ' and at 3 (flgHour3) but not at 10. Equal ends match nothing and hide the layer.
            ' Every window that is set must pass.
            flgMonth0 = tmpSkinXml.LayerTimeStartMonth <> -1 And tmpSkinXml.LayerTimeEndMonth <> -1
            flgMonth1 = tmpSkinXml.LayerTimeStartMonth < tmpSkinXml.LayerTimeEndMonth And tmpSkinXml.LayerTimeStartMonth <= intMonth And tmpSkinXml.LayerTimeEndMonth > intMonth
            flgMonth2 = tmpSkinXml.LayerTimeStartMonth > tmpSkinXml.LayerTimeEndMonth And tmpSkinXml.LayerTimeStartMonth <= intMonth And 13 > intMonth
            flgMonth3 = tmpSkinXml.LayerTimeStartMonth > tmpSkinXml.LayerTimeEndMonth And 0 <= intMonth And tmpSkinXml.LayerTimeEndMonth > intMonth
            flgDay0 = tmpSkinXml.LayerTimeStartDay <> -1 And tmpSkinXml.LayerTimeEndDay <> -1
            flgDay1 = tmpSkinXml.LayerTimeStartDay < tmpSkinXml.LayerTimeEndDay And tmpSkinXml.LayerTimeStartDay <= intDay And tmpSkinXml.LayerTimeEndDay > intDay
            flgDay2 = tmpSkinXml.LayerTimeStartDay > tmpSkinXml.LayerTimeEndDay And tmpSkinXml.LayerTimeStartDay <= intDay And 32 > intDay
            flgDay3 = tmpSkinXml.LayerTimeStartDay > tmpSkinXml.LayerTimeEndDay And 0 <= intDay And tmpSkinXml.LayerTimeEndDay > intDay
            flgWeek0 = tmpSkinXml.LayerTimeStartWeek <> -1 And tmpSkinXml.LayerTimeEndWeek <> -1
            flgWeek1 = tmpSkinXml.LayerTimeStartWeek < tmpSkinXml.LayerTimeEndWeek And tmpSkinXml.LayerTimeStartWeek <= intWeek And tmpSkinXml.LayerTimeEndWeek > intWeek
            flgWeek2 = tmpSkinXml.LayerTimeStartWeek > tmpSkinXml.LayerTimeEndWeek And tmpSkinXml.LayerTimeStartWeek <= intWeek And 7 > intWeek
            flgWeek3 = tmpSkinXml.LayerTimeStartWeek > tmpSkinXml.LayerTimeEndWeek And 0 <= intWeek And tmpSkinXml.LayerTimeEndWeek > intWeek
            flgHour0 = tmpSkinXml.LayerTimeStart <> -1 And tmpSkinXml.LayerTimeEnd <> -1
            flgHour1 = tmpSkinXml.LayerTimeStart < tmpSkinXml.LayerTimeEnd And tmpSkinXml.LayerTimeStart <= intHour And tmpSkinXml.LayerTimeEnd > intHour
            flgHour2 = tmpSkinXml.LayerTimeStart > tmpSkinXml.LayerTimeEnd And tmpSkinXml.LayerTimeStart <= intHour And 24 > intHour
            flgHour3 = tmpSkinXml.LayerTimeStart > tmpSkinXml.LayerTimeEnd And 0 <= intHour And tmpSkinXml.LayerTimeEnd > intHour
            flgMinute0 = tmpSkinXml.LayerTimeStartMinute <> -1 And tmpSkinXml.LayerTimeEndMinute <> -1
            flgMinute1 = tmpSkinXml.LayerTimeStartMinute < tmpSkinXml.LayerTimeEndMinute And tmpSkinXml.LayerTimeStartMinute <= intMinute And tmpSkinXml.LayerTimeEndMinute > intMinute
            flgMinute2 = tmpSkinXml.LayerTimeStartMinute > tmpSkinXml.LayerTimeEndMinute And tmpSkinXml.LayerTimeStartMinute <= intMinute And 60 > intMinute
            flgMinute3 = tmpSkinXml.LayerTimeStartMinute > tmpSkinXml.LayerTimeEndMinute And 0 <= intMinute And tmpSkinXml.LayerTimeEndMinute > intMinute

            If flgMonth0 = True AndAlso flgMonth1 = False AndAlso flgMonth2 = False AndAlso flgMonth3 = False Then
                flgDisplayImage = False
            End If
            If flgDay0 = True AndAlso flgDay1 = False AndAlso flgDay2 = False AndAlso flgDay3 = False Then
                flgDisplayImage = False
            End If
            If flgWeek0 = True AndAlso flgWeek1 = False AndAlso flgWeek2 = False AndAlso flgWeek3 = False Then
                flgDisplayImage = False
            End If
            If flgHour0 = True AndAlso flgHour1 = False AndAlso flgHour2 = False AndAlso flgHour3 = False Then
                flgDisplayImage = False
            End If
            If flgMinute0 = True AndAlso flgMinute1 = False AndAlso flgMinute2 = False AndAlso flgMinute3 = False Then
                flgDisplayImage = False
            End If

            ' Only the time windows feed this tracking, because LayerInvisible is applied
            ' afterwards; a layer hidden by that flag still raises flgLayerChange when its window
            ' opens. Only a switch to visible raises it.
            If Not flgOldDisp(intSkinIndex) = flgDisplayImage Then
                LayerDisplayStatus(intSkinIndex) = flgDisplayImage
                If flgDisplayImage = True Then
                    flgLayerChange = True
                End If
            End If

            flgOldDisp(intSkinIndex) = flgDisplayImage

            If tmpSkinXml.LayerInvisible = True Then
                flgDisplayImage = False
            End If

            If flgDisplayImage = True Then
                Dim bmpLayer As Bitmap = Nothing
                Try
                    ' The literal IDs route to the date, time, weekday and text generators. Layers
                    ' with the group ID or an empty ID draw nothing themselves. Any exception
                    ' while building the image skips the layer.
                    If tmpSkinXml.LayerImageID = "日付" Then
                        ' With the matching display flag True, only constrained digital layers
                        ' reach the generator.
                        If tmpSkinXml.LayerDigitalConstraint = False And flgDateDisplay = True Then
                            Continue For
                        End If
                        Dim bmpDate As Bitmap = CreateDayBitmap(tmpSkinXml.LayerDigitalID)
                        If IsNothing(bmpDate) = True Then Continue For
                        ' The date, time and text helpers draw a new bitmap, which becomes the
                        ' layer itself; bmpLayer is flipped and disposed later.
                        bmpLayer = bmpDate
                    ElseIf tmpSkinXml.LayerImageID = "時刻" Then
                        If tmpSkinXml.LayerDigitalConstraint = False And flgTimeDisplay = True Then
                            Continue For
                        End If
                        Dim bmpTime As Bitmap = CreateTimeBitmap(tmpSkinXml.LayerDigitalID)
                        If IsNothing(bmpTime) = True Then Continue For
                        bmpLayer = bmpTime
                    ElseIf tmpSkinXml.LayerImageID = "曜日" Then
                        If tmpSkinXml.LayerDigitalConstraint = False And flgWeekDisplay = True Then
                            Continue For
                        End If
                        Dim bmpWeek As Bitmap = CreateWeekBitmap(tmpSkinXml.LayerDigitalID)
                        If IsNothing(bmpWeek) = True Then Continue For
                        ' The weekday is the stored image itself, so it is copied.
                        bmpLayer = CType(bmpWeek.Clone, Bitmap)
                    ElseIf tmpSkinXml.LayerImageID = "テキスト" Then
                        Dim bmpText As Bitmap = CreateTextBitmap(tmpSkinXml.LayerTextID)
                        If IsNothing(bmpText) = True Then Continue For
                        bmpLayer = bmpText
                    ElseIf tmpSkinXml.LayerImageID = "グループマスター" Then
                        Continue For 'コピーターゲット
                    ElseIf tmpSkinXml.LayerImageID = "" Then
                        Continue For '片レイヤー
                    Else
                        ' Stored images are cloned, so the flips and overlays below never alter
                        ' SkinImg.
                        bmpLayer = CType(SkinImg.Item(tmpSkinXml.LayerImageID).Obj.Clone, Bitmap)
                    End If
                Catch ex As Exception
                    Continue For
                End Try

                Try 'サウンド
                    ' Sounds need sound turned on, a sound ID, start-up over, and a second
                    ' different from the last Flip's, so each scheduled second plays at most once
                    ' however often Flip runs. Only layers that passed the visibility checks get
                    ' here. For example, once_every_15_minutes plays at 12:45:00 (45 Mod 15 = 0)
                    ' but not at 12:50:00. Errors are swallowed.
                    If (flgPlaySound = True And tmpSkinXml.LayerSoundID <> "") And flgStartUp = False And intOldSecond <> intSecond Then
                        If (intSecond = 0 Or intSecond = 30) And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_30_second Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_1_minutes Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And intMinute Mod 5 = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_5_minutes Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And intMinute Mod 10 = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_10_minutes Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And intMinute Mod 15 = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_15_minutes Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And intMinute Mod 30 = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_30_minutes Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        If intSecond = 0 And intMinute = 0 And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_every_1_hour Then
                            Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                        End If
                        ' These sounds read the class-wide flag, so while it is up, whether raised
                        ' by any layer or by a start-up setter, every visible layer of these types
                        ' plays. once is held back right after start-up; once_and_start_up is not.
                        If flgLayerChange = True Then
                            If flgStartUpAftermath = False And tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once Then 'レイヤー変更
                                Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                            ElseIf tmpSkinXml.LayerSoundType = SCHEDULED_TIME.once_and_start_up Then 'バックグラウンド
                                Call PlaySound(CType(SkinSnd.Item(tmpSkinXml.LayerSoundID).Obj, Byte()))
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' Frames replace the image chosen above, including generated digital images;
                    ' during start-up the still image stays. Repeat layers take their frame from
                    ' the loop table by layer index. Other layers use the normal table by
                    ' LayerAnimeType, only when that index is not -1 and is within the frame list.
                    If tmpSkinXml.LayerAnimeID <> "" And flgStartUp = False Then
                        Dim tmpSkinAni As SkinAnimation = CType(AnimeXml.Item(tmpSkinXml.LayerAnimeID), SkinAnimation)

                        If tmpSkinXml.LayerAnimeType = SCHEDULED_TIME.repeat Then
                            ' The frame takes the place of the image chosen above, which is released.
                            Dim bmpFrame As Bitmap = CType(SkinImg.Item(tmpSkinAni.AnimationImageID(CType(intAnimationListLoop.Item(intSkinIndex), Integer))).Obj.Clone, Bitmap)
                            ' The clone is made before the dispose, so a failed lookup leaves the
                            ' previous image in place.
                            bmpLayer.Dispose()
                            bmpLayer = bmpFrame
                            ' A frame without a move point keeps the offset at 0.
                            Try
                                intAnimeX = tmpSkinAni.MovePoint(CType(intAnimationListLoop.Item(intSkinIndex), Integer)).X
                                intAnimeY = tmpSkinAni.MovePoint(CType(intAnimationListLoop.Item(intSkinIndex), Integer)).Y
                            Catch
                            End Try
                        ElseIf intAnimationListNormal.Item(tmpSkinXml.LayerAnimeType) <> -1 AndAlso intAnimationListNormal.Item(tmpSkinXml.LayerAnimeType) < tmpSkinAni.AnimationImageID.Length Then
                            Dim bmpFrame As Bitmap = CType(SkinImg.Item(tmpSkinAni.AnimationImageID(CType(intAnimationListNormal.Item(tmpSkinXml.LayerAnimeType), Integer))).Obj.Clone, Bitmap)
                            bmpLayer.Dispose()
                            bmpLayer = bmpFrame
                            Try
                                intAnimeX = tmpSkinAni.MovePoint(CType(intAnimationListNormal.Item(tmpSkinXml.LayerAnimeType), Integer)).X
                                intAnimeY = tmpSkinAni.MovePoint(CType(intAnimationListNormal.Item(tmpSkinXml.LayerAnimeType), Integer)).Y
                            Catch
                            End Try
                        End If
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' RandomType 0 to 4 draws again when the month, day, hour, minute or second
                    ' differs from the last Flip; a layer with no entry yet always draws. The
                    ' index lies between 0 and the image count minus one. Because this runs after
                    ' animation, a random image replaces an animation frame, and an exception
                    ' leaves the earlier image.
                    If IsNothing(SkinXml(intSkinIndex).LayerRandomID) = False And SkinXml(intSkinIndex).LayerRandomID <> "" Then
                        Dim tmpSkinRan As SkinRandom = CType(RandomXml(SkinXml(intSkinIndex).LayerRandomID), SkinRandom)
                        Dim flgRanRun As Boolean = False
                        Select Case tmpSkinRan.RandomType
                            Case 0
                                If intOldMonth <> intMonth Then
                                    flgRanRun = True
                                End If
                            Case 1
                                If intOldDay <> intDay Then
                                    flgRanRun = True
                                End If
                            Case 2
                                If intOldHour <> intHour Then
                                    flgRanRun = True
                                End If
                            Case 3
                                If intOldMinute <> intMinute Then
                                    flgRanRun = True
                                End If
                            Case 4
                                If intOldSecond <> intSecond Then
                                    flgRanRun = True
                                End If
                        End Select
                        If hasRandomList.ContainsKey(tmpSkinXml.LayerID) = False Then
                            flgRanRun = True
                        End If
                        If flgRanRun = True Then
                            ' Masking with Integer.MaxValue clears the sign bit, so the seed is
                            ' never negative.
                            Dim ran As New Random(System.Environment.TickCount And Integer.MaxValue)
                            If hasRandomList.ContainsKey(tmpSkinXml.LayerID) = True Then
                                hasRandomList.Item(tmpSkinXml.LayerID) = ran.Next(0, tmpSkinRan.RandomImageID.Length)
                            Else
                                hasRandomList.Add(tmpSkinXml.LayerID, ran.Next(0, tmpSkinRan.RandomImageID.Length))
                            End If
                        End If
                        Dim bmpRandom As Bitmap = CType(SkinImg.Item(tmpSkinRan.RandomImageID(CType(hasRandomList.Item(tmpSkinXml.LayerID), Integer))).Obj.Clone, Bitmap)
                        bmpLayer.Dispose()
                        bmpLayer = bmpRandom
                    End If
                Catch ex As Exception
                End Try
                ' Edit guides are drawn onto the layer image before rotation, so the lime frame
                ' and center cross turn with the layer.
                If strAuxiliaryLineLayerID = tmpSkinXml.LayerID And flgAuxiliaryLine = True Then
                    Dim gAuxiliaryLine As Graphics = Graphics.FromImage(bmpLayer)

                    gAuxiliaryLine.DrawLines(Pens.Lime, New Point() {New Point(0, 0), New Point(bmpLayer.Width - 1, 0), New Point(bmpLayer.Width - 1, bmpLayer.Height - 1), New Point(0, bmpLayer.Height - 1), New Point(0, 1)})
                    gAuxiliaryLine.DrawLines(Pens.Lime, New Point() {New Point(0, CInt(bmpLayer.Height / 2)), New Point(bmpLayer.Width, CInt(bmpLayer.Height / 2))})
                    gAuxiliaryLine.DrawLines(Pens.Lime, New Point() {New Point(CInt(bmpLayer.Width / 2), 0), New Point(CInt(bmpLayer.Width / 2), bmpLayer.Height)})

                    gAuxiliaryLine.Dispose()
                End If
                ' Every layer except the chosen one is faded. The matrix keeps the colors and
                ' halves alpha, and it is applied in both draws, so alpha ends near a quarter: 255
                ' becomes about 128, then about 64.
                If strClarityLayerID <> tmpSkinXml.LayerID And flgClarity = True Then
                    Dim gClarity As Graphics

                    Dim Cm As New ColorMatrix()
                    Cm.Matrix00 = 1
                    Cm.Matrix11 = 1
                    Cm.Matrix22 = 1
                    Cm.Matrix33 = 0.5F
                    Cm.Matrix44 = 1

                    Dim ia As New ImageAttributes()
                    ia.SetColorMatrix(Cm)

                    Dim allBmp As New Bitmap(bmpLayer.Width, bmpLayer.Height)
                    Dim gAll As Graphics = Graphics.FromImage(allBmp)

                    gAll.DrawImage(bmpLayer, New Rectangle(0, 0, bmpLayer.Width, bmpLayer.Height), _
                                    0, 0, bmpLayer.Width, bmpLayer.Height, GraphicsUnit.Pixel, ia)

                    bmpLayer.Dispose()
                    bmpLayer = New Bitmap(allBmp.Width, allBmp.Height)
                    gClarity = Graphics.FromImage(bmpLayer)

                    gClarity.DrawImage(allBmp, New Rectangle(0, 0, bmpLayer.Width, bmpLayer.Height), _
                                    0, 0, bmpLayer.Width, bmpLayer.Height, GraphicsUnit.Pixel, ia)

                    gClarity.Dispose()
                    allBmp.Dispose()
                    gAll.Dispose()
                    ia.Dispose()
                End If
                ' Synchronized layers take the Syn angle for their time type. LayerTimeReverse
                ' then reverses the direction of rotation.
                Dim douRad As Double = 0
                If tmpSkinXml.LayerSynchronize = True Then
                    Dim intType As Integer = tmpSkinXml.LayerTimeType
                    If intType = TIME_TYPE.month_and_synchronization Then
                        douRad = douMonthRadSyn
                    ElseIf intType = TIME_TYPE.day_and_synchronization Then
                        douRad = douDayRadSyn
                    ElseIf intType = TIME_TYPE.week_and_synchronization Then
                        douRad = douWeekRadSyn
                    ElseIf intType = TIME_TYPE.hour12_and_synchronization Then
                        douRad = douHourRadSyn
                    ElseIf intType = TIME_TYPE.minute_and_synchronization Then
                        douRad = douMinuteRadSyn
                    ElseIf intType = TIME_TYPE.seconds_and_synchronization Then
                        douRad = douSecondRadSyn
                    ElseIf intType = TIME_TYPE.hour24_and_synchronization Then
                        douRad = douHour24RadSyn
                    End If
                Else
                    Dim LayerTimeType As Integer = tmpSkinXml.LayerTimeType
                    If LayerTimeType = TIME_TYPE.month_and_synchronization Then
                        douRad = douMonthRad
                    ElseIf LayerTimeType = TIME_TYPE.day_and_synchronization Then
                        douRad = douDayRad
                    ElseIf LayerTimeType = TIME_TYPE.week_and_synchronization Then
                        douRad = douWeekRad
                    ElseIf LayerTimeType = TIME_TYPE.hour12_and_synchronization Then
                        douRad = douHourRad
                    ElseIf LayerTimeType = TIME_TYPE.minute_and_synchronization Then
                        douRad = douMinuteRad
                    ElseIf LayerTimeType = TIME_TYPE.seconds_and_synchronization Then
                        douRad = douSecondRad
                    ElseIf LayerTimeType = TIME_TYPE.hour24_and_synchronization Then
                        douRad = douHour24Rad
                    End If
                End If
                If tmpSkinXml.LayerTimeReverse = True Then
                    douRad = douRad * -1
                End If

                ' Static layers use only LayerTimeRoll as their angle. Their x is measured from
                ' the canvas center, but their y from the top edge, and destinationPoints centers
                ' the image width on that x; a canvas-size text bitmap with LayerX and LayerY 0
                ' therefore lines up with the canvas to within half a pixel. Any type other than
                ' none outside the month to hour24 range is not drawn.
                If tmpSkinXml.LayerTimeType = TIME_TYPE.none Then
                    gDraw.DrawImage(bmpLayer, destinationPoints(bmpLayer, tmpSkinXml.LayerTimeRoll, intCenterX + tmpSkinXml.LayerX + intAnimeX, tmpSkinXml.LayerY + intAnimeY, 0, 0))
                ElseIf tmpSkinXml.LayerTimeType >= TIME_TYPE.month_and_synchronization And tmpSkinXml.LayerTimeType <= TIME_TYPE.hour24_and_synchronization Then
                    If Not (flgDisableSecondHand = True And tmpSkinXml.LayerTimeType = TIME_TYPE.seconds_and_synchronization) Then
                        ' The bitmap is first turned 180 degrees because the angles carry a -180
                        ' offset. At time zero the two cancel, and the image appears upright above
                        ' the pivot.
                        bmpLayer.RotateFlip(RotateFlipType.RotateNoneFlipXY)
                        gDraw.DrawImage(bmpLayer, destinationPoints(bmpLayer, douRad + tmpSkinXml.LayerTimeRoll, intCenterX + tmpSkinXml.LayerX + intAnimeX, intCenterY + tmpSkinXml.LayerY + intAnimeY, tmpSkinXml.LayerSlideX, tmpSkinXml.LayerSlide))
                    End If
                End If

                ' A red cross marks the pivot, and a label gives LayerX, LayerY and the image
                ' size. The label sits 15 px above LayerY, measured from the canvas origin without
                ' the center offset; when LayerY is below 30 it sits at LayerY instead, or at 0 if
                ' LayerY is negative. For example, LayerY 20 gives 20 and LayerY 40 gives 25.
                If strAuxiliaryLineLayerID = tmpSkinXml.LayerID And flgAuxiliaryLine = True Then
                    gDraw.DrawLines(Pens.Red, New Point() {New Point(intCenterX + tmpSkinXml.LayerX - 10, intCenterY + tmpSkinXml.LayerY - 10), New Point(intCenterX + tmpSkinXml.LayerX + 10, intCenterY + tmpSkinXml.LayerY + 10)})
                    gDraw.DrawLines(Pens.Red, New Point() {New Point(intCenterX + tmpSkinXml.LayerX - 10, intCenterY + tmpSkinXml.LayerY + 10), New Point(intCenterX + tmpSkinXml.LayerX + 10, intCenterY + tmpSkinXml.LayerY - 10)})
                    Dim strAuxiliaryPosition As String
                    strAuxiliaryPosition = "( " + tmpSkinXml.LayerX.ToString + " , " + tmpSkinXml.LayerY.ToString + " ) - ( " + bmpLayer.Width.ToString + " , " + bmpLayer.Height.ToString + " )"
                    Dim ly As Integer = tmpSkinXml.LayerY - 15
                    Dim lx As Integer = tmpSkinXml.LayerX
                    If ly - 15 < 0 Then
                        ly = tmpSkinXml.LayerY
                        If tmpSkinXml.LayerY < 0 Then
                            ly = 0
                        End If
                    End If
                    If tmpSkinXml.LayerX < 0 Then
                        lx = 0
                    End If
                    Using fntAuxiliary As New Font("ＭＳＰゴシック", 9, FontStyle.Bold)
                        gDraw.DrawString(strAuxiliaryPosition, fntAuxiliary, Brushes.Black, lx, ly)
                    End Using
                End If

                ' Every path leaves bmpLayer holding a bitmap owned by this loop, so it is
                ' released here.
                bmpLayer.Dispose()
            End If
        Next

        ' Recorded after all layers, so every layer in this Flip compared against the same
        ' previous time.
        intOldYear = intYear
        intOldMonth = intMonth
        intOldWeek = intWeek
        intOldDay = intDay
        intOldHour = intHour
        intOldMinute = intMinute
        intOldSecond = intSecond
        intOldMilliseconds = intMilliseconds
        gDraw.Dispose()
        Return bmpDest
    End Function
    ''' <summary>
    ''' Lays out the enabled date parts left to right, top-aligned: the width is the sum of the
    ''' chosen glyphs and the height is the tallest. Digits come from division and Int (floor): 2024
    ''' gives 2, then (2024-2000)/100 = 0.24 becomes 0, then 2, then 4. Glyphs are read from SkinImg
    ''' without copying. With no part enabled, the zero-size Bitmap throws and Flip skips the layer;
    ''' years of 10000 or more also fail.
    ''' </summary>
    Private Function CreateDayBitmap(ByVal key As String) As Bitmap
        Dim tmpSkinXml As SkinDigital = CType(DigitalXml.Item(key), SkinDigital)
        Dim bmpNum(10) As Bitmap
        bmpNum(1) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_1ID).Obj, Bitmap)
        bmpNum(2) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_2ID).Obj, Bitmap)
        bmpNum(3) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_3ID).Obj, Bitmap)
        bmpNum(4) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_4ID).Obj, Bitmap)
        bmpNum(5) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_5ID).Obj, Bitmap)
        bmpNum(6) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_6ID).Obj, Bitmap)
        bmpNum(7) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_7ID).Obj, Bitmap)
        bmpNum(8) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_8ID).Obj, Bitmap)
        bmpNum(9) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_9ID).Obj, Bitmap)
        bmpNum(0) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_0ID).Obj, Bitmap)

        Dim bmpSlash As Bitmap = CType(SkinImg.Item(tmpSkinXml.DigitalImage_SlashID).Obj, Bitmap)

        Dim intMaxWidth As Integer = 0 '全体の幅
        Dim intMaxHeight As Integer = 0 '全体の高さ
        Dim intNeoWidth As Integer = 0 '処理したビットマップの幅

        If tmpSkinXml.Display_Year4 = True Then intMaxWidth += bmpNum(Int(intYear / 1000)).Width
        If tmpSkinXml.Display_Year3 = True Then intMaxWidth += bmpNum(Int((intYear - Int(intYear / 1000) * 1000) / 100)).Width
        If tmpSkinXml.Display_Year2 = True Then intMaxWidth += bmpNum(Int((intYear - Int(intYear / 100) * 100) / 10)).Width
        If tmpSkinXml.Display_Year1 = True Then intMaxWidth += bmpNum(Int((intYear - Int(intYear / 10) * 10) / 1)).Width
        If tmpSkinXml.Display_Slash1 = True Then intMaxWidth += bmpSlash.Width
        If tmpSkinXml.Display_Month2 = True Then intMaxWidth += bmpNum(Int(intMonth / 10)).Width
        If tmpSkinXml.Display_Month1 = True Then intMaxWidth += bmpNum(intMonth - Int(intMonth / 10) * 10).Width
        If tmpSkinXml.Display_Slash2 = True Then intMaxWidth += bmpSlash.Width
        If tmpSkinXml.Display_Day2 = True Then intMaxWidth += bmpNum(Int(intDay / 10)).Width
        If tmpSkinXml.Display_Day1 = True Then intMaxWidth += bmpNum(intDay - Int(intDay / 10) * 10).Width

        If tmpSkinXml.Display_Year4 = True And intMaxHeight < bmpNum(Int(intYear / 1000)).Height Then intMaxHeight = bmpNum(Int(intYear / 1000)).Height
        If tmpSkinXml.Display_Year3 = True And intMaxHeight < bmpNum(Int((intYear - Int(intYear / 1000) * 1000) / 100)).Height Then intMaxHeight = bmpNum(Int((intYear - Int(intYear / 1000) * 1000) / 100)).Height
        If tmpSkinXml.Display_Year2 = True And intMaxHeight < bmpNum(Int((intYear - Int(intYear / 100) * 100) / 10)).Height Then intMaxHeight = bmpNum(Int((intYear - Int(intYear / 100) * 100) / 10)).Height
        If tmpSkinXml.Display_Year1 = True And intMaxHeight < bmpNum(Int((intYear - Int(intYear / 10) * 10) / 1)).Height Then intMaxHeight = bmpNum(Int((intYear - Int(intYear / 10) * 10) / 1)).Height
        If tmpSkinXml.Display_Slash1 = True And intMaxHeight < bmpSlash.Height Then intMaxHeight = bmpSlash.Height
        If tmpSkinXml.Display_Month2 = True And intMaxHeight < bmpNum(Int(intMonth / 10)).Height Then intMaxHeight = bmpNum(Int(intMonth / 10)).Height
        If tmpSkinXml.Display_Month1 = True And intMaxHeight < bmpNum(intMonth - Int(intMonth / 10) * 10).Height Then intMaxHeight = bmpNum(intMonth - Int(intMonth / 10) * 10).Height
        If tmpSkinXml.Display_Slash2 = True And intMaxHeight < bmpSlash.Height Then intMaxHeight = bmpSlash.Height
        If tmpSkinXml.Display_Day2 = True And intMaxHeight < bmpNum(Int(intDay / 10)).Height Then intMaxHeight = bmpNum(Int(intDay / 10)).Height
        If tmpSkinXml.Display_Day1 = True And intMaxHeight < bmpNum(intDay - Int(intDay / 10) * 10).Height Then intMaxHeight = bmpNum(intDay - Int(intDay / 10) * 10).Height

        Dim bmpDay As New Bitmap(intMaxWidth, intMaxHeight)
        Dim gDay As Graphics = Graphics.FromImage(bmpDay)
        intNeoWidth = 0

        If tmpSkinXml.Display_Year4 = True Then
            gDay.DrawImage(bmpNum(Int(intYear / 1000)), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Year4 = True Then intNeoWidth += bmpNum(Int(intYear / 1000)).Width
        If tmpSkinXml.Display_Year3 = True Then
            gDay.DrawImage(bmpNum(Int((intYear - Int(intYear / 1000) * 1000) / 100)), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Year3 = True Then intNeoWidth += bmpNum(Int((intYear - Int(intYear / 1000) * 1000) / 100)).Width
        If tmpSkinXml.Display_Year2 = True Then
            gDay.DrawImage(bmpNum(Int((intYear - Int(intYear / 100) * 100) / 10)), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Year2 = True Then intNeoWidth += bmpNum(Int((intYear - Int(intYear / 100) * 100) / 10)).Width

        If tmpSkinXml.Display_Year1 = True Then
            gDay.DrawImage(bmpNum(Int(intYear - Int(intYear / 10) * 10) / 1), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Year1 = True Then intNeoWidth += bmpNum(Int((intYear - Int(intYear / 10) * 10) / 1)).Width
        If tmpSkinXml.Display_Slash1 = True Then
            gDay.DrawImage(bmpSlash, intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Slash1 = True Then intNeoWidth += bmpSlash.Width
        If tmpSkinXml.Display_Month2 = True Then
            ' A leading zero in the tens place is drawn under ZeroFormatType 0; under type 1 its
            ' width is left blank.
            If Int(intMonth / 10) = 0 Then
                Select Case tmpSkinXml.ZeroFormatType
                    Case 0
                        gDay.DrawImage(bmpNum(Int(intMonth / 10)), intNeoWidth, 0)
                        intNeoWidth += bmpNum(Int(intMonth / 10)).Width
                    Case 1
                        intNeoWidth += bmpNum(Int(intMonth / 10)).Width
                    Case 2
                        '未計画
                End Select
            Else
                gDay.DrawImage(bmpNum(Int(intMonth / 10)), intNeoWidth, 0)
                intNeoWidth += bmpNum(Int(intMonth / 10)).Width
            End If
        End If

        If tmpSkinXml.Display_Month1 = True Then
            gDay.DrawImage(bmpNum(intMonth - Int(intMonth / 10) * 10), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Month1 = True Then intNeoWidth += bmpNum(intMonth - Int(intMonth / 10) * 10).Width

        If tmpSkinXml.Display_Slash2 = True Then
            gDay.DrawImage(bmpSlash, intNeoWidth, 0)
        End If
        If tmpSkinXml.Display_Slash2 = True Then intNeoWidth += bmpSlash.Width

        If tmpSkinXml.Display_Day2 = True Then
            If Int(intDay / 10) = 0 Then
                Select Case tmpSkinXml.ZeroFormatType
                    Case 0
                        gDay.DrawImage(bmpNum(Int(intDay / 10)), intNeoWidth, 0)
                        intNeoWidth += bmpNum(Int(intDay / 10)).Width
                    Case 1
                        intNeoWidth += bmpNum(Int(intDay / 10)).Width
                    Case 2
                        '未計画
                End Select
            Else
                gDay.DrawImage(bmpNum(Int(intDay / 10)), intNeoWidth, 0)
                intNeoWidth += bmpNum(Int(intDay / 10)).Width
            End If
        End If

        If tmpSkinXml.Display_Day1 = True Then
            gDay.DrawImage(bmpNum(intDay - Int(intDay / 10) * 10), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Day1 = True Then intNeoWidth += bmpNum(intDay - Int(intDay / 10) * 10).Width

        gDay.Dispose()
        Return bmpDay
    End Function
    ''' <summary>
    ''' Returns the stored weekday image itself, not a copy, indexed from 0 for Sunday to 6 for
    ''' Saturday; Flip clones it before changing it. All seven IDs are looked up on every call.
    ''' </summary>
    Private Function CreateWeekBitmap(ByVal key As String) As Bitmap
        Dim tmpSkinXml As SkinDigital = CType(DigitalXml.Item(key), SkinDigital)
        Dim bmpWeek(7) As Bitmap
        bmpWeek(1) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_MondayID).obj, Bitmap)
        bmpWeek(2) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_TuesdayID).obj, Bitmap)
        bmpWeek(3) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_WednesdayID).obj, Bitmap)
        bmpWeek(4) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_ThursdayID).obj, Bitmap)
        bmpWeek(5) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_FridayID).obj, Bitmap)
        bmpWeek(6) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_SaturdayID).obj, Bitmap)
        bmpWeek(0) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_SundayID).obj, Bitmap)
        Return bmpWeek(intWeek)
    End Function
    ''' <summary>
    ''' Same layout as the date, with hours 0 to 23, minutes and seconds separated by colons. Under
    ''' ZeroFormatType 1, 09:05:07 leaves a blank the width of a 0 glyph where each leading zero
    ''' would be.
    ''' </summary>
    Private Function CreateTimeBitmap(ByVal key As String) As Bitmap
        Dim tmpSkinXml As SkinDigital = CType(DigitalXml.Item(key), SkinDigital)
        Dim bmpNum(10) As Bitmap
        bmpNum(1) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_1ID).Obj, Bitmap)
        bmpNum(2) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_2ID).Obj, Bitmap)
        bmpNum(3) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_3ID).Obj, Bitmap)
        bmpNum(4) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_4ID).Obj, Bitmap)
        bmpNum(5) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_5ID).Obj, Bitmap)
        bmpNum(6) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_6ID).Obj, Bitmap)
        bmpNum(7) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_7ID).Obj, Bitmap)
        bmpNum(8) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_8ID).Obj, Bitmap)
        bmpNum(9) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_9ID).Obj, Bitmap)
        bmpNum(0) = CType(SkinImg.Item(tmpSkinXml.DigitalImage_0ID).Obj, Bitmap)
        Dim bmpSlash As Bitmap = CType(SkinImg.Item(tmpSkinXml.DigitalImage_SlashID).Obj, Bitmap)
        Dim bmpColon As Bitmap = CType(SkinImg.Item(tmpSkinXml.DigitalImage_ColonID).Obj, Bitmap)

        Dim intMaxWidth As Integer = 0 '全体の幅
        Dim intMaxHeight As Integer = 0 '全体の高さ
        Dim intNeoWidth As Integer = 0 '処理したビットマップの幅

        If tmpSkinXml.Display_Hour2 = True Then intMaxWidth += bmpNum(Int(intHour / 10)).Width
        If tmpSkinXml.Display_Hour1 = True Then intMaxWidth += bmpNum(intHour - Int(intHour / 10) * 10).Width
        If tmpSkinXml.Display_Colon1 = True Then intMaxWidth += bmpColon.Width
        If tmpSkinXml.Display_Minute2 = True Then intMaxWidth += bmpNum(Int(intMinute / 10)).Width
        If tmpSkinXml.Display_Minute1 = True Then intMaxWidth += bmpNum(intMinute - Int(intMinute / 10) * 10).Width
        If tmpSkinXml.Display_Colon2 = True Then intMaxWidth += bmpColon.Width
        If tmpSkinXml.Display_Second2 = True Then intMaxWidth += bmpNum(Int(intSecond / 10)).Width
        If tmpSkinXml.Display_Second1 = True Then intMaxWidth += bmpNum(intSecond - Int(intSecond / 10) * 10).Width

        If tmpSkinXml.Display_Hour2 = True And intMaxHeight < bmpNum(Int(intHour / 10)).Height Then intMaxHeight = bmpNum(Int(intHour / 10)).Height
        If tmpSkinXml.Display_Hour1 = True And intMaxHeight < bmpNum(intHour - Int(intHour / 10) * 10).Height Then intMaxHeight = bmpNum(intHour - Int(intHour / 10) * 10).Height
        If tmpSkinXml.Display_Colon1 = True And intMaxHeight < bmpColon.Height Then intMaxHeight = bmpColon.Height
        If tmpSkinXml.Display_Minute2 = True And intMaxHeight < bmpNum(Int(intMinute / 10)).Height Then intMaxHeight = bmpNum(Int(intMinute / 10)).Height
        If tmpSkinXml.Display_Minute1 = True And intMaxHeight < bmpNum(intMinute - Int(intMinute / 10) * 10).Height Then intMaxHeight = bmpNum(intMinute - Int(intMinute / 10) * 10).Height
        If tmpSkinXml.Display_Colon2 = True And intMaxHeight < bmpColon.Height Then intMaxHeight = bmpColon.Height
        If tmpSkinXml.Display_Second2 = True And intMaxHeight < bmpNum(Int(intSecond / 10)).Height Then intMaxHeight = bmpNum(Int(intSecond / 10)).Height
        If tmpSkinXml.Display_Second1 = True And intMaxHeight < bmpNum(intSecond - Int(intSecond / 10) * 10).Height Then intMaxHeight = bmpNum(intSecond - Int(intSecond / 10) * 10).Height

        Dim bmpTime As New Bitmap(intMaxWidth, intMaxHeight)
        Dim gTime As Graphics = Graphics.FromImage(bmpTime)

        intNeoWidth = 0
        If tmpSkinXml.Display_Hour2 = True Then
            If Int(intHour / 10) = 0 Then
                Select Case tmpSkinXml.ZeroFormatType
                    Case 0
                        gTime.DrawImage(bmpNum(Int(intHour / 10)), intNeoWidth, 0)
                        intNeoWidth += bmpNum(Int(intHour / 10)).Width
                    Case 1
                        intNeoWidth += bmpNum(Int(intHour / 10)).Width
                    Case 2
                        '未計画
                End Select
            Else
                gTime.DrawImage(bmpNum(Int(intHour / 10)), intNeoWidth, 0)
                intNeoWidth += bmpNum(Int(intHour / 10)).Width
            End If
        End If

        If tmpSkinXml.Display_Hour1 = True Then
            gTime.DrawImage(bmpNum(intHour - Int(intHour / 10) * 10), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Hour1 = True Then intNeoWidth += bmpNum(intHour - Int(intHour / 10) * 10).Width
        If tmpSkinXml.Display_Colon1 = True Then
            gTime.DrawImage(bmpColon, intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Colon1 = True Then
            intNeoWidth += bmpColon.Width
        End If

        If tmpSkinXml.Display_Minute2 = True Then
            If Int(intMinute / 10) = 0 Then
                Select Case tmpSkinXml.ZeroFormatType
                    Case 0
                        gTime.DrawImage(bmpNum(Int(intMinute / 10)), intNeoWidth, 0)
                        intNeoWidth += bmpNum(Int(intMinute / 10)).Width
                    Case 1
                        intNeoWidth = intNeoWidth + bmpNum(Int(intMinute / 10)).Width
                    Case 2
                        '未計画
                End Select
            Else
                gTime.DrawImage(bmpNum(Int(intMinute / 10)), intNeoWidth, 0)
                intNeoWidth += bmpNum(Int(intMinute / 10)).Width
            End If
        End If

        If tmpSkinXml.Display_Minute1 = True Then
            gTime.DrawImage(bmpNum(intMinute - Int(intMinute / 10) * 10), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Minute1 = True Then intNeoWidth += bmpNum(intMinute - Int(intMinute / 10) * 10).Width

        If tmpSkinXml.Display_Colon2 = True Then
            gTime.DrawImage(bmpColon, intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Colon2 = True Then
            intNeoWidth += bmpColon.Width
        End If

        If tmpSkinXml.Display_Second2 = True Then
            If Int(intSecond / 10) = 0 Then
                Select Case tmpSkinXml.ZeroFormatType
                    Case 0
                        gTime.DrawImage(bmpNum(Int(intSecond / 10)), intNeoWidth, 0)
                        intNeoWidth += bmpNum(Int(intSecond / 10)).Width
                    Case 1
                        intNeoWidth += bmpNum(Int(intSecond / 10)).Width
                    Case 2
                        '未計画
                End Select
            Else
                gTime.DrawImage(bmpNum(Int(intSecond / 10)), intNeoWidth, 0)
                intNeoWidth += bmpNum(Int(intSecond / 10)).Width
            End If
        End If

        If tmpSkinXml.Display_Second1 = True Then
            gTime.DrawImage(bmpNum(intSecond - Int(intSecond / 10) * 10), intNeoWidth, 0)
        End If

        If tmpSkinXml.Display_Second1 = True Then intNeoWidth += bmpNum(intSecond - Int(intSecond / 10) * 10).Width

        gTime.Dispose()
        Return bmpTime
    End Function
    ''' <summary>
    ''' Draws the text at the top-left of a canvas-size bitmap. The font style combines Italic and
    ''' Bold from the flags, and the color comes from an OLE color value through
    ''' ColorTranslator.FromOle. The bitmap is new, so Flip owns and disposes it.
    ''' </summary>
    Private Function CreateTextBitmap(ByVal key As String) As Bitmap
        Dim tmpSkinXml As SkinText = CType(TextXml.Item(key), SkinText)
        Dim bmpText As New Bitmap(BaseXml.SkinImageSizeWidth, BaseXml.SkinImageSizeHeight)
        Dim gText As Graphics = Graphics.FromImage(bmpText)
        Dim fntText As New Font(tmpSkinXml.FontName, tmpSkinXml.FontSize, CType(CInt(IIf(tmpSkinXml.FontItalic = True, FontStyle.Italic, 0)) Or CInt(IIf(tmpSkinXml.FontBold = True, FontStyle.Bold, 0)), FontStyle))
        Dim fsbColor As New SolidBrush(System.Drawing.ColorTranslator.FromOle(tmpSkinXml.FontColor))

        gText.DrawString(tmpSkinXml.Text, fntText, fsbColor, 0, 0)
        fntText.Dispose()
        fsbColor.Dispose()
        gText.Dispose()
        Return bmpText
    End Function
    ''' <summary>
    ''' Returns the upper-left, upper-right and lower-left corners that DrawImage uses to map the
    ''' bitmap onto a parallelogram: here, a rotation by intRad degrees (clockwise on screen) about
    ''' (intLeft, intTop). intSlideY pushes the image away from the pivot along its height, and
    ''' intSlideX slides it along its width. For example, at -180 with both slides 0, a flipped W by
    ''' H image lands upright, spanning intLeft-W/2 to intLeft+W/2 and from intTop-H up to intTop.
    ''' </summary>
    Private Function destinationPoints(ByVal bmpSource As Bitmap, ByVal intRad As Double, ByVal intLeft As Integer, ByVal intTop As Integer, ByVal intSlideX As Integer, ByVal intSlideY As Integer) As PointF()
        '描画位置をポイントで戻す
        'intLeft＝反時計回りで0度の位置
        Dim douAngle As Double = intRad / 57.29577951308232
        Dim douLeft As Double = intLeft - intSlideY * CSng(Sin(douAngle))
        Dim douTop As Double = intTop + intSlideY * CSng(Cos(douAngle))
        Dim douRight, douLeft2, douRight2 As Double
        douRight = douLeft + bmpSource.Width * CDbl(CSng(Cos(douAngle)))
        douRight2 = douTop + bmpSource.Width * CDbl(CSng(Sin(douAngle)))
        douLeft2 = douLeft - bmpSource.Height * CDbl(CSng(Sin(douAngle)))
        Dim douBottom As Double = douTop + bmpSource.Height * CDbl(CSng(Cos(douAngle)))

        '移動量
        Dim MovX, MovY As Double
        ' The shift of half the width minus intSlideX along the rotated width axis centers the
        ' image on the pivot; at -90 degrees the image then points right, starting intSlideY px
        ' from the pivot.
        MovX = (bmpSource.Width / 2 - intSlideX) * CSng(Cos(douAngle))
        MovY = (bmpSource.Width / 2 - intSlideX) * CSng(Sin(douAngle))

        douLeft += -MovX
        douTop += -MovY
        douRight += -MovX
        douRight2 += -MovY
        douLeft2 += -MovX
        douBottom += -MovY

        Dim LeftSide As New PointF(douLeft, douTop)
        Dim RightSide As New PointF(douRight, douRight2)
        Dim BottomSide As New PointF(douLeft2, douBottom)
        Return {LeftSide, RightSide, BottomSide}
    End Function
    ''' <summary>
    ''' Wraps the bytes in a MemoryStream and plays them through My.Computer.Audio. Any failure,
    ''' such as bytes that are not playable audio, is swallowed so drawing continues.
    ''' </summary>
    Public Sub PlaySound(ByVal ObjSound() As Byte, ByVal PlayMode As AudioPlayMode)
        '音声再生
        Try
            My.Computer.Audio.Play(New System.IO.MemoryStream(ObjSound), PlayMode)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Plays in the background, so Flip does not wait for the sound to finish.
    ''' </summary>
    Public Sub PlaySound(ByVal ObjSound() As Byte)
        Call PlaySound(ObjSound, AudioPlayMode.Background)
    End Sub
End Class
End Namespace
