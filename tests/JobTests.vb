Imports System.Drawing

''' <summary>
''' What the program does for its user, through the forms as the program joins them.
''' </summary>
Public Class JobTests
    Inherits TestHost

    <Fact>
    Public Sub Start_FillsTheWindowFromHeaderSettingsAndDataFile()
        ' The expected values come from the surabudan.dat, surabudan2.dat and jwc_temp.txt that
        ' TestHost copies into a fresh folder, and from the registry store it fills before any
        ' test runs.
        Run(Sub(frm)
                Assert.Equal({"200", "200", "150", "100", "150", "2FL"}, {frm.TextBox0.Text, frm.TextBox1.Text, frm.TextBox2.Text, frm.TextBox3.Text, frm.TextBox4.Text, frm.TextBox5.Text})
                ' Combo4(0) and the like go through the control array's default Item, which takes
                ' a Short; an index never given to SetIndex throws from the dictionary.
                Assert.Equal({0, 2, 1, 4, 3, 0, 3, 1}, {frm.Combo2.SelectedIndex, frm.Combo3.SelectedIndex, frm.Combo4(0).SelectedIndex, frm.Combo5(0).SelectedIndex, frm.Combo4(1).SelectedIndex, frm.Combo5(1).SelectedIndex, frm.Combo4(2).SelectedIndex, frm.Combo5(2).SelectedIndex})
                Assert.Equal(CheckState.Checked, frm.Check1(5).CheckState)
                Assert.Equal(Color.LightGray, frm.PictureBox1.BackColor)
                ' Jw_cad's settings: Color06 is 255 (red in COLORREF), Color00 white; dimension colours 2 and 4.
                Assert.Equal(Color.Red.ToArgb(), Global.Project1.Working_Array.ColorType(6).ToArgb())
                Assert.Equal(Color.White.ToArgb(), Global.Project1.Working_Array.BackColorType.ToArgb())
                Assert.Equal({2, 4}, {Global.Project1.Working_Array.udtSunpoColorNo, Global.Project1.Working_Array.udtDotColor})
            End Sub)
        ' CloseMessageBox records every message box it closes, so an empty list means loading
        ' showed none.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Draw_WritesTheSteppedSectionAroundHp1AndSavesTheInputs()
        Run(Sub(frm)
                frm.TextBox0.Text = "1000"
                frm.Command1.PerformClick()
                ' The form closes itself after drawing; a refused input check leaves it open
                ' instead.
                Assert.True(frm.IsDisposed)
            End Sub)
        ' Drawn reads temp.txt, and splitting it on CRLF gives one record per line.
        Dim text = Drawn()
        Dim records = text.Split({vbCrLf}, StringSplitOptions.None)
        ' hp1 (1000, 2000), group 1 at 1/50, surabudan2.dat distances 300 and FL mark 100.
        Assert.Equal({"lg1", "ly0", "lt5", "lc2", "100 2000 2900 2000"}, records.Take(5))
        ' The last pair starts at the reference line's end (2900, 2000) and runs 100 long: 50 back
        ' in x and 100 × sin 60° ≈ 86.6 up in y.
        For Each line In {"700 1800 1000 1800", "1000 1800 1000 1900", "1000 1900 2300 1900", "700 1650 2000 1650", "2000 1650 2000 1750", "2000 1750 2300 1750", "2900 2000 2850 2086.60254037844"}
            Assert.Contains(line, records)
        Next
        ' Extension lines in HIKIDASHIColor 3 from HANARE 2 × 50 and TSUKIDASHI 1 × 50.
        Assert.Contains("lc3" & vbCrLf & "z3" & vbCrLf & "1000 2100 1000 2350", text)
        ' 13882323 is ColorTranslator.ToWin32(Color.LightGray), 0x00D3D3D3, the fill that loading
        ' put into PictureBox1.
        Assert.Contains("lc10 13882323", records)
        ' There are three sl records here, against one when both levels are equal (see RuleTests).
        Assert.Equal(3, records.Count(Function(r) r.StartsWith("sl ")))
        Assert.Contains("pn4" & vbCrLf & "z3" & vbCrLf & "pt 1000 2300" & vbCrLf & "z3" & vbCrLf & "pt 2000 2300", text)
        ' Five dimensions, each its own line and value, in the stand-in's font, text type 3 and colour 2.
        Assert.Equal(5, records.Count(Function(r) r = "msg"))
        ' The x 1287.5 equals the midpoint 1500 less half the text width: Moji_Wide("1,000", 3,
        ' 0.5) = 5 × 3 / 2 + 4 × 0.5 / 2 = 8.5, times 50 is 425, and half of that is 212.5.
        Assert.Contains("cn""$<ＭＳ ゴシック>" & vbCrLf & "cn3" & vbCrLf & "lt1" & vbCrLf & "lc2" & vbCrLf & "msg" & vbCrLf & "1000 2300 2000 2300" & vbCrLf & "cs 1287.5 2400 100 0 ""1,000" & vbCrLf & "#", text)
        Assert.Contains("ch 3000 2000 100 0 ""2FL", records)
        ' The first line of the file is its caption, so the width typed in is saved on the second.
        Assert.Equal("1000", File.ReadAllLines("surabudan.dat")(1))
    End Sub

    <Fact>
    Public Sub Cancel_ClosesAndWritesNothing()
        ' This is read before the run, so any rewrite made by Cancel would show up in the
        ' comparison.
        Dim saved = File.ReadAllText("surabudan.dat")
        Run(Sub(frm)
                frm.TextBox0.Text = "1000"
                frm.Command2.PerformClick()
                Assert.True(frm.IsDisposed)
            End Sub)
        ' Each test starts in a fresh folder, so temp.txt could exist only if this run had written
        ' it.
        Assert.False(File.Exists("temp.txt"))
        Assert.Equal(saved, File.ReadAllText("surabudan.dat"))
    End Sub

    <Fact>
    Public Sub Settings_LoadsAndWritesTheEightBoxesInOrder()
        Run(Sub(frm)
                frm.Command3.PerformClick()
                ' Command3 opens the settings dialog, which is reached here through its default
                ' instance.
                Dim dlg = Global.Project1.My.Forms.surabudan2
                Dim boxes = {dlg.TextBox0, dlg.TextBox1, dlg.TextBox2, dlg.TextBox3, dlg.TextBox4, dlg.TextBox5, dlg.TextBox6, dlg.TextBox7}
                ' Seven of the eight defaults are 300; the seventh is 100, the FL mark distance
                ' that the draw test's trace uses.
                Assert.Equal({"300", "300", "300", "300", "300", "300", "100", "300"}, boxes.Select(Function(b) b.Text))
                For i = 0 To 7
                    boxes(i).Text = CStr(i + 1)
                Next
                dlg.Command1.PerformClick()
                Assert.True(dlg.IsDisposed)
            End Sub)
        ' The caption comes first, then the boxes in order; RuleTests shows that a file without
        ' the caption is not loaded.
        Assert.Equal({"段差スラブ断面作図 ver 1.3.0.0", "1", "2", "3", "4", "5", "6", "7", "8"}, File.ReadAllLines("surabudan2.dat"))
    End Sub

    <Fact>
    Public Sub Fill_CheckShowsTheColourButtonAndTheColourRoundTrips()
        ' ToWin32 of this colour is 0x00C08080, that is 12615808, with red in the low byte.
        Dim colour = Color.FromArgb(255, 128, 128, 192)
        Run(Sub(frm)
                frm.Check2.CheckState = CheckState.Unchecked
                Assert.False(frm.Button1.Visible)
                frm.Check2.CheckState = CheckState.Checked
                Assert.True(frm.Button1.Visible)
                frm.PictureBox1.BackColor = colour
                frm.TextBox0.Text = "1000"
                frm.Command1.PerformClick()
            End Sub)
        Assert.Contains("lc10 " & ColorTranslator.ToWin32(colour), Drawn())
        ' A second Run opens a new default instance, so this colour has to survive the disposal of
        ' the first form.
        Run(Sub(frm) Assert.Equal(colour.ToArgb(), frm.PictureBox1.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub VBStrings_ClipsAtTheEndsAndCountsShiftJisBytes()
        ' Left and Mid clip past the end of the string instead of throwing, and Mid starting
        ' beyond the length gives an empty string.
        Assert.Equal("abc", Global.Project1.VBStrings.Left("abc", 5))
        Assert.Equal("de", Global.Project1.VBStrings.Mid("abcde", 4, 5))
        Assert.Equal("", Global.Project1.VBStrings.Mid("abc", 5))
        Assert.Equal("bc", Global.Project1.VBStrings.Right("abc", 2))
        ' In Shift_JIS, "a" is one byte and "あ" is two.
        Assert.Equal(3, Global.Project1.VBStrings.LenB("aあ"))
        ' The width of "000" in text type 3 (width 3, spacing 0.5): 3 × 3 / 2 + 2 × 0.5 / 2.
        Assert.Equal(5.0, Global.Project1.StringLength.Moji_Wide("000", 3, 0.5))
    End Sub
End Class
