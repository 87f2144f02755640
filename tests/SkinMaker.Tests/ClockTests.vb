Imports SkinMaker.SolmeTix.Clock

Namespace SkinMaker.Tests
''' <summary>The rules clsCreateClockBitmap draws the clock by, as the preview hands them to it.</summary>
Public Class ClockTests
    ''' <summary>
    ''' Fills the whole bitmap with one colour, so any pixel a drawn part covers reads as that
    ''' colour.
    ''' </summary>
    Private Shared Function Part(ByVal colour As Color, ByVal width As Integer, ByVal height As Integer) As AllObject
        Dim bmp As New Bitmap(width, height)
        Graphics.FromImage(bmp).Clear(colour)
        Return New AllObject With {.Obj = bmp}
    End Function

    ''' <summary>
    ''' Without a clock, builds one in the order setXml, setImage, setDigitalStatus, with empty
    ''' tables for kinds not given and a base of the given size; with a clock, it only sets the time
    ''' and flips, so the clock's state carries over between calls.
    ''' </summary>
    Private Shared Function Draw(ByVal size As Size, ByVal time As Date, ByVal images As Hashtable, ByVal layers() As SkinStructure,
                                 Optional ByVal digitals As Hashtable = Nothing, Optional ByVal texts As Hashtable = Nothing,
                                 Optional ByVal randoms As Hashtable = Nothing, Optional ByVal clock As clsCreateClockBitmap = Nothing) As Bitmap
        If clock Is Nothing Then
            clock = New clsCreateClockBitmap
            clock.setXml(layers, New Hashtable, If(digitals, New Hashtable), If(texts, New Hashtable), If(randoms, New Hashtable),
                         New SkinBase With {.SkinImageSizeWidth = size.Width, .SkinImageSizeHeight = size.Height})
            clock.setImage(images)
            clock.setDigitalStatus(False, False, False)
        End If
        clock.setTime(time)
        Return clock.Flip()
    End Function

    ''' <summary>
    ''' Thresholds rather than equality let blended edge pixels count, while black, transparent or
    ''' green pixels do not.
    ''' </summary>
    Private Shared Function IsRed(ByVal c As Color) As Boolean
        Return c.A > 128 AndAlso c.R > 180 AndAlso c.G < 90 AndAlso c.B < 90
    End Function

    <Fact>
    Public Sub TimeWindowsThatWrapShowTheLayerAcrossTheirEnd()
        Dim images As New Hashtable From {{"dot", Part(Color.Red, 10, 10)}}
        ' Each window ends before it starts, so it wraps: hours 22 to 2, months 11 to 2, days 25
        ' to 5.
        Dim hours As New SkinStructure With {.LayerImageID = "dot", .LayerTimeStart = 22, .LayerTimeEnd = 2}
        Dim months As New SkinStructure With {.LayerImageID = "dot", .LayerTimeStartMonth = 11, .LayerTimeEndMonth = 2}
        Dim days As New SkinStructure With {.LayerImageID = "dot", .LayerTimeStartDay = 25, .LayerTimeEndDay = 5}
        ' The cases show the end is excluded: 01:59 is shown but 02:00 is not, and January 31 is
        ' shown but February 1 is not; noon and June fall outside.
        For Each c In {New With {.Layer = hours, .Time = #2024-06-01 23:00#, .Shown = True}, New With {.Layer = hours, .Time = #2024-06-01 01:59#, .Shown = True},
                       New With {.Layer = hours, .Time = #2024-06-01 02:00#, .Shown = False}, New With {.Layer = hours, .Time = #2024-06-01 12:00#, .Shown = False},
                       New With {.Layer = months, .Time = #2024-12-01#, .Shown = True}, New With {.Layer = months, .Time = #2024-01-31#, .Shown = True},
                       New With {.Layer = months, .Time = #2024-02-01#, .Shown = False}, New With {.Layer = months, .Time = #2024-06-01#, .Shown = False},
                       New With {.Layer = days, .Time = #2024-01-31#, .Shown = True}}
            ' The time is the assertion message, so a failing case names itself.
            Assert.True(c.Shown = IsRed(Draw(New Size(40, 40), c.Time, images, {c.Layer}).GetPixel(20, 5)), c.Time.ToString())
        Next
    End Sub

    ''' <summary>A 40 pixel hand turns about the centre of a 100 pixel clock; synchronised, it also moves with the next unit.</summary>
    <Fact>
    Public Sub HandsPointAtTheirTimeAndSynchronisedHandsFollowTheNextUnit()
        ' A 4 x 40 hand in a 100 x 100 clock; each tip point lies 35 pixels from the centre (50,
        ' 50), on the hand's line.
        Dim images As New Hashtable From {{"hand", Part(Color.Red, 4, 40)}}
        ' Type 4 goes round once in 12 hours (3:00 right, 21:00 left), type 7 once in 24 (18:00
        ' left, 06:00 right); type 5 at 45 minutes points left, type 6 at 15 seconds right, and
        ' type 1 in September left, as 9 of 12 steps.
        For Each c In {New With {.Type = 4, .Time = #2024-06-01 03:00#, .Tip = New Point(85, 50)}, New With {.Type = 4, .Time = #2024-06-01 21:00#, .Tip = New Point(15, 50)},
                       New With {.Type = 4, .Time = #2024-06-01 12:00#, .Tip = New Point(50, 15)}, New With {.Type = 4, .Time = #2024-06-01 06:00#, .Tip = New Point(50, 85)},
                       New With {.Type = 7, .Time = #2024-06-01 18:00#, .Tip = New Point(15, 50)}, New With {.Type = 7, .Time = #2024-06-01 06:00#, .Tip = New Point(85, 50)},
                       New With {.Type = 5, .Time = #2024-06-01 10:45#, .Tip = New Point(15, 50)}, New With {.Type = 6, .Time = #2024-06-01 10:00:15#, .Tip = New Point(85, 50)},
                       New With {.Type = 1, .Time = #2024-09-01#, .Tip = New Point(15, 50)}}
            Dim hand As New SkinStructure With {.LayerImageID = "hand", .LayerTimeType = c.Type}
            Assert.True(IsRed(Draw(New Size(100, 100), c.Time, images, {hand}).GetPixel(c.Tip.X, c.Tip.Y)), c.Type & " " & c.Time.ToString())
        Next
        ' At 3:30 the synchronised hour hand has turned a further 15 degrees.
        Dim plain As New SkinStructure With {.LayerImageID = "hand", .LayerTimeType = 4}
        Dim synchronised As New SkinStructure With {.LayerImageID = "hand", .LayerTimeType = 4, .LayerSynchronize = True}
        ' At 3:30 the plain hand lies along the centre row, 4 pixels wide, so (79, 58) is off it;
        ' turned a further 15 degrees to 105, a point 30 pixels out lands at about (50 + 29, 50 +
        ' 8), which the synchronised hand covers.
        Assert.False(IsRed(Draw(New Size(100, 100), #2024-06-01 03:30#, images, {plain}).GetPixel(79, 58)))
        Assert.True(IsRed(Draw(New Size(100, 100), #2024-06-01 03:30#, images, {synchronised}).GetPixel(79, 58)))
    End Sub

    ''' <summary>Each image of the read-out is one 2 x 1 cell; the row of the clock shows which.</summary>
    <Fact>
    Public Sub DigitalReadOutsShowDateTimeAndWeekdayInTheThreeZeroFormats()
        ' Index i of this string is the symbol drawn by image "i" & i: digits 0 to 9, colon,
        ' slash, then Monday to Sunday as M T W R F S U.
        Dim symbols As String = "0123456789:/MTWRFSU"
        Dim images As New Hashtable
        Dim symbolOf As New Dictionary(Of Integer, Char)
        For i As Integer = 0 To symbols.Length - 1
            ' The red part grows by 10 with each index, so every colour, and so every key of
            ' symbolOf, is distinct.
            Dim colour As Color = Color.FromArgb(255, 40 + i * 10, 255 - i * 10, (i * 70) Mod 256)
            images.Add("i" & i, Part(colour, 2, 1))
            symbolOf.Add(colour.ToArgb(), symbols(i))
        Next
        ' Reads count pixels of row 0 from x = from as symbols, with a space where no image is
        ' drawn; a 2 x 1 cell shows as its symbol twice.
        Dim row = Function(bmp As Bitmap, from As Integer, count As Integer) As String
                      Dim text As String = ""
                      For x As Integer = from To from + count - 1
                          Dim argb As Integer = bmp.GetPixel(x, 0).ToArgb()
                          text &= If(symbolOf.ContainsKey(argb), symbolOf(argb), " "c)
                      Next
                      Return text
                  End Function
        Dim digitals As New Hashtable
        For format As Integer = 0 To 2
            ' The dot shares the colon's image, so both read as a colon.
            Dim d As New SkinDigital With {.DigitalName = "clock", .ZeroFormatType = format, .DigitalImage_ColonID = "i10", .DigitalImage_SlashID = "i11", .DigitalImage_DotID = "i10",
                .DigitalImage_MondayID = "i12", .DigitalImage_TuesdayID = "i13", .DigitalImage_WednesdayID = "i14", .DigitalImage_ThursdayID = "i15",
                .DigitalImage_FridayID = "i16", .DigitalImage_SaturdayID = "i17", .DigitalImage_SundayID = "i18"}
            ' The ten digit fields, DigitalImage_0ID to DigitalImage_9ID, are filled by name
            ' through reflection.
            For Each n As Integer In Enumerable.Range(0, 10)
                GetType(SkinDigital).GetField("DigitalImage_" & n & "ID").SetValue(d, "i" & n)
            Next
            digitals("clock" & format) = d
        Next
        ' The layer's image ID names the read-out, time, date or weekday, as the asserts show.
        Dim layer = Function(kind As String, format As Integer) New SkinStructure With {.LayerImageID = kind, .LayerDigitalID = "clock" & format}
        Dim time As Date = #2024-03-09 09:05:07#
        ' 09:05:07 is eight symbols, 16 pixels, starting at x = 12 = (40 - 16) / 2; format 0 pads
        ' with zeros, format 1 with blanks, and format 2 drops the leading digit yet keeps the
        ' start at 12, leaving blanks at the end.
        Assert.Equal("0099::0055::0077", row(Draw(New Size(40, 1), time, images, {layer("時刻", 0)}, digitals), 12, 16))
        Assert.Equal("  99::  55::  77", row(Draw(New Size(40, 1), time, images, {layer("時刻", 1)}, digitals), 12, 16))
        Assert.Equal("99::55::77      ", row(Draw(New Size(40, 1), time, images, {layer("時刻", 2)}, digitals), 12, 16))
        ' The date is ten symbols, 20 pixels from x = 10; with format 1 the month and day get a
        ' blank, not a zero.
        Assert.Equal("22002244//  33//  99", row(Draw(New Size(40, 1), time, images, {layer("日付", 1)}, digitals), 10, 20))
        ' 9 March 2024 is a Saturday, one symbol of 2 pixels centred at x = 19.
        Assert.Equal("SS", row(Draw(New Size(40, 1), time, images, {layer("曜日", 0)}, digitals), 19, 2))
    End Sub

    <Fact>
    Public Sub RandomImageIsKeptUntilItsUnitChanges()
        Dim colours() As Color = {Color.Red, Color.Lime, Color.Blue}
        Dim images As New Hashtable From {{"base", Part(Color.Black, 4, 4)}}
        For i As Integer = 0 To 2
            images.Add("r" & i, Part(colours(i), 4, 4))
        Next
        Dim randoms As New Hashtable From {{"dice", New SkinRandom With {.RandomName = "dice", .RandomType = 3, .RandomImageID = {"r0", "r1", "r2"}}}}
        Dim layer As New SkinStructure With {.LayerID = "dice", .LayerImageID = "base", .LayerRandomID = "dice"}
        Dim clock As New clsCreateClockBitmap
        ' One clock is drawn again and again, so its random choice can persist between frames.
        clock.setXml({layer}, New Hashtable, New Hashtable, New Hashtable, randoms, New SkinBase With {.SkinImageSizeWidth = 10, .SkinImageSizeHeight = 10})
        clock.setImage(images)
        Dim shown As New List(Of Integer)
        For minute As Integer = 0 To 19
            Dim seen As New HashSet(Of Integer)
            For Each second As Integer In {0, 20, 40, 59}
                Threading.Thread.Sleep(20)
                ' Size, images and layers are passed as Nothing, because Draw uses them only when
                ' it builds a new clock.
                seen.Add(Draw(Nothing, New Date(2024, 6, 1, 10, minute, second), Nothing, Nothing, clock:=clock).GetPixel(5, 2).ToArgb())
            Next
            ' Four draws within one minute must all show the same image.
            Assert.Single(seen)
            shown.Add(seen.First())
        Next
        ' Over 20 minutes more than one image must show up, each being one of the three.
        Assert.True(shown.Distinct().Count() > 1)
        Assert.All(shown, Sub(argb) Assert.Contains(argb, colours.Select(Function(c) c.ToArgb())))
    End Sub

    <Fact>
    Public Sub TextLayerIsWrittenInItsFontAndColour()
        ' FontColor holds an OLE colour, converted with ColorTranslator.ToOle.
        Dim texts As New Hashtable From {{"hello", New SkinText With {.TextName = "hello", .Text = "Hello", .FontName = FontFamily.GenericSansSerif.Name, .FontSize = 20, .FontColor = ColorTranslator.ToOle(Color.Red)}}}
        ' The image ID marks this as a text layer, taking its words from LayerTextID.
        Dim layer As New SkinStructure With {.LayerImageID = "テキスト", .LayerTextID = "hello"}
        Dim bmp As Bitmap = Draw(New Size(100, 40), #2024-06-01#, New Hashtable, {layer}, texts:=texts)
        Dim red As Integer = 0
        For x As Integer = 0 To 99
            For y As Integer = 0 To 39
                If IsRed(bmp.GetPixel(x, y)) Then red += 1
            Next
        Next
        ' Thirty red pixels show that the text was drawn in red, without fixing the exact shape of
        ' the glyphs.
        Assert.True(red > 30, red.ToString())
    End Sub
End Class
End Namespace
