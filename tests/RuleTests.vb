''' <summary>
''' The rules, branches and error paths under drawing and loading.
''' </summary>
Public Class RuleTests
    Inherits TestHost

    ''' <summary>
    ''' The width of 1000 is set before setup, so a setup can still override it.
    ''' </summary>
    Private Function Draw(ByVal setup As Action(Of Global.Project1.surabudan1)) As String()
        Run(Sub(frm)
                frm.TextBox0.Text = "1000"
                setup(frm)
                frm.Command1.PerformClick()
            End Sub)
        Return Drawn().Split({vbCrLf}, StringSplitOptions.None)
    End Function

    <Fact>
    Public Sub EqualLevels_LeaveOutTheWidthDimensionAndTheRightSide()
        ' TextBox3 at 200 matches TextBox1's default 200, so both levels are equal: the edges run
        ' straight from 700 to 2300, and only one sl record is written.
        Dim records = Draw(Sub(frm) frm.TextBox3.Text = "200")
        Assert.Contains("700 1800 2300 1800", records)
        Assert.Contains("700 1650 2300 1650", records)
        Assert.Equal(1, records.Count(Function(r) r.StartsWith("sl ")))
        ' The points stay on the left side, at x 400 only.
        Assert.Equal({"pt 400 2000", "pt 400 1800", "pt 400 1650"}, records.Where(Function(r) r.StartsWith("pt ")))
        Assert.Equal({"cs 300 2000 0 100 ""200", "cs 300 1400 0 100 ""150"}, records.Where(Function(r) r.StartsWith("cs ")))
    End Sub

    <Fact>
    Public Sub Mirror_MovesThePointsAboutHp1()
        ' Combo2 index 1 mirrors about hp1's x of 1000: the line ends 100 and 2900 become 2 × 1000
        ' − 100 = 1900 and −900, and the point at 2000 becomes 0 while the one at 1000 stays.
        Dim records = Draw(Sub(frm) frm.Combo2.SelectedIndex = 1)
        Assert.Equal("1900 2000 -900 2000", records(4))
        Assert.Contains("pt 1000 2300", records)
        Assert.Contains("pt 0 2300", records)
    End Sub

    ' Combo3 index, the reference line turned about hp1, the direction pairs of the width text and a level text.
    <Theory>
    <InlineData(0, "1900 2000 -900 2000", "-100 0", "0 -100")>
    <InlineData(1, "1000 2900 1000 100", "0 -100", "100 0")>
    <InlineData(3, "1000 1100 1000 3900", "0 100", "-100 0")>
    <InlineData(4, "1900 2000 -900 2000", "-100 0", "0 -100")>
    Public Sub Rotation_TurnsPointsAndTextDirectionsAboutHp1(ByVal index As Integer, ByVal line As String, ByVal widthText As String, ByVal levelText As String)
        ' Indexes 0 and 4 give a half turn, which on this horizontal line looks like the mirror;
        ' index 1 takes the offset (−900, 0) to (0, 900) and index 3 takes it to (0, −900), and
        ' the width text direction (100, 0) turns the same way.
        Dim records = Draw(Sub(frm) frm.Combo3.SelectedIndex = index)
        Assert.Equal(line, records(4))
        ' The two fields after "cs x y" are the text's direction pair.
        Dim texts = records.Where(Function(r) r.StartsWith("cs ")).Select(Function(r) String.Join(" ", r.Split(" "c).Skip(3).Take(2))).ToArray()
        Assert.Equal({widthText, levelText}, texts.Take(2))
    End Sub

    <Fact>
    Public Sub Rotation_AfterAMirror_KeepsTheMirroredTextDirections()
        ' plain is a deferred Where over an array that Draw has already returned, so the second
        ' Draw's rewrite of temp.txt leaves it unchanged.
        Dim plain = Draw(Sub(frm)
                         End Sub).Where(Function(r) r.StartsWith("cs "))
        Dim records = Draw(Sub(frm)
                               frm.Combo2.SelectedIndex = 2
                               frm.Combo3.SelectedIndex = 0
                           End Sub)
        ' With Combo2 at 2 and Combo3 at 0, every cs record, position and direction alike, equals
        ' the one in the plain drawing.
        Assert.Equal(plain, records.Where(Function(r) r.StartsWith("cs ")))
    End Sub

    <Fact>
    Public Sub Draw_InLayerGroupA_TakesTheScaleOfGroupA()
        ' strHs(k + 1) holds group k's scale, so this moves 50 from strHs(2) to strHs(11), which
        ' is group A; getting the same text position as in JobTests shows that group A's scale was
        ' used.
        File.WriteAllText("jwc_temp.txt", File.ReadAllText("jwc_temp.txt").Replace("hs 1 50 1 1 1 1 1 1 1 1 1", "hs 1 1 1 1 1 1 1 1 1 1 50").Replace("lg1", "lgA"))
        Dim records = Draw(Sub(frm)
                           End Sub)
        Assert.Equal("lgA", records(0))
        Assert.Contains("cs 1287.5 2400 100 0 ""1,000", records)
    End Sub

    <Fact>
    Public Sub InputCheck_RefusesALeftLevelBelowTheRight()
        Run(Sub(frm)
                frm.TextBox0.Text = "1000"
                frm.TextBox1.Text = "50"
                frm.Command1.PerformClick()
                ' After a refused input the form stays open.
                Assert.False(frm.IsDisposed)
            End Sub)
        Assert.Contains("【左側床レベル≦右側床レベル】", Messages.Single())
        Assert.False(File.Exists("temp.txt"))
    End Sub

    <Fact>
    Public Sub InputCheck_ReadsABlankLevelAsZero()
        ' A blank right level raises no message, and the drawing goes ahead.
        Dim records = Draw(Sub(frm) frm.TextBox3.Text = "")
        Assert.Empty(Messages)
        Assert.Contains("1000 2000 2300 2000", records)
    End Sub

    <Fact>
    Public Sub InputCheck_AsksWhenTheWidthIsNarrow()
        ' Answer names the button that CloseMessageBox clicks; with the default width left in
        ' place, the narrow-width question comes up, and No stops the drawing while Yes lets
        ' temp.txt be written.
        Answer = DialogResult.No
        Run(Sub(frm) frm.Command1.PerformClick())
        Assert.Contains("段差スラブ巾が不足しています", Messages.Single())
        Assert.False(File.Exists("temp.txt"))
        Answer = DialogResult.Yes
        Run(Sub(frm) frm.Command1.PerformClick())
        Assert.True(File.Exists("temp.txt"))
    End Sub

    <Fact>
    Public Sub SettingsFiles_WithoutTheCaptionAreNotLoaded()
        ' Neither file starts with the caption line, yet only one message is recorded.
        File.WriteAllText("surabudan.dat", "other" & vbCrLf & "999" & vbCrLf)
        File.WriteAllText("surabudan2.dat", "other" & vbCrLf & "999" & vbCrLf)
        Run(Sub(frm)
                Assert.Equal("", frm.TextBox0.Text)
                frm.Command3.PerformClick()
                Assert.Equal("", Global.Project1.My.Forms.surabudan2.TextBox0.Text)
                ' The dialog is still open after Command3, so the test disposes of it here.
                Global.Project1.My.Forms.surabudan2.Dispose()
            End Sub)
        Assert.Contains("設定ファイルの読込みが出来ませんでした", Messages.Single())
    End Sub

    <Fact>
    Public Sub JwcTemp_IsParsedIntoTheHeader()
        ' "hq" is too short to parse, "# lg9" starts with "#", and the quoted cn line has a quote
        ' as its third character, so none of these change the header; the 16 hs numbers fill
        ' strHs(1) to strHs(16), and hp2 makes strHp grow to (2, 2).
        File.WriteAllText("jwc_temp.txt", "hq" & vbCrLf & "# lg9" & vbCrLf & "hs 1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 16" & vbCrLf & "hcw 1 2 3" & vbCrLf & "hch 4 5" & vbCrLf & "hcd 0.5" & vbCrLf &
                          "hp1 10 20" & vbCrLf & "hp2 -5.5 6" & vbCrLf & "lgF" & vbCrLf & "lyA" & vbCrLf & "lc7" & vbCrLf & "lt3" & vbCrLf & "cn4" & vbCrLf & "cn""$<ＭＳ 明朝>" & vbCrLf, Text.Encoding.GetEncoding("Shift_JIS"))
        Dim reader As New Global.Project1.jwc_temp_read
        Assert.True(reader.Jwc_Temp_Get("jwc_temp.txt", 0))
        With reader.JwcTempData.SudtHeader
            Assert.Equal("16", .strHs(16))
            Assert.Equal({"3", "5", "0.5"}, {.strHcw(3), .strHch(2), .strHcd(1)})
            Assert.Equal({"10", "20", "-5.5", "6"}, {.strHp(1, 1), .strHp(2, 1), .strHp(1, 2), .strHp(2, 2)})
            Assert.Equal({"F", "A", "7", "3", "4"}, {.strDefGlay, .strDefLay, .strDefLineColor, .strDefLineType, .strDefMojiType})
            ' No record sets strDefMojiKiten, so it keeps the "0" set before parsing.
            Assert.Equal(0, CInt(.strDefMojiKiten))
        End With
    End Sub

    <Fact>
    Public Sub JwcTemp_MissingStopsTheProgramWithItsMessage()
        File.Delete("jwc_temp.txt")
        ' The read fails, so Jwc_Temp_Get returns False; the form then closes itself on opening,
        ' after one message that names the file.
        Assert.False(New Global.Project1.jwc_temp_read().Jwc_Temp_Get("jwc_temp.txt", 0))
        Run(Sub(frm) Assert.True(frm.IsDisposed))
        Assert.Contains("jwc_temp.txt", Messages.Single())
    End Sub
End Class
