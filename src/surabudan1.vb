' Builds a section drawing of a floor slab with an optional level step, with extension lines,
' dimension points, dimension texts and an optional fill, and writes it out as drawing commands in
' temp.txt. On load the form reads header data through CL: the origin, the layer group, the scale
' table, and the default line and text settings. It also takes dimension styling from
' Working_Array.JwwSunpo and restores the previous inputs from surabudan.dat. The draw button runs
' a fixed chain: validate, compute every point relative to the origin, optionally mirror and
' rotate the points, render lines, points and text into three StringBuilder fields, write
' temp.txt, save the inputs, then exit. Offsets come from the text boxes (the Sp1 fields) and from
' surabudan2.dat (the Sp2 fields), so both are read before any coordinate is computed.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Every coordinate array in this class is indexed (point, axis), with axis 0 for X and axis 1 for
''' Y. Coordinates_Data_Set fills the arrays and the writer methods read them by fixed row numbers,
''' so the row order of each array is shared between those methods.
''' </summary>
Friend Class surabudan1
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Two endpoints of the reference line, both at the origin's Y.
	''' </summary>
	Dim dblKizyun_Sen(1, 1) As Double ' 基準線座標保管
	Dim CL As New jwc_temp_read

	''' <summary>
	''' Rows 0 and 1 are the left and right ends of the slab top. Rows 2 and 3 are the lower and
	''' upper ends of the step at the origin X, and they are only refreshed when the two level texts
	''' differ.
	''' </summary>
	Dim dblSurabu_Upper(3, 1) As Double ' スラブ上座標保管
	Dim dblSurabu_Lower(3, 1) As Double ' スラブ下座標保管
	''' <summary>
	''' Set in Coordinates_Data_Set. It decides whether the step outlines, the step-width dimension,
	''' the right-hand dimensions and texts 0, 3 and 4 are emitted.
	''' </summary>
	Dim blnSurabu_Dansa As Boolean ' 段差の確認
	''' <summary>
	''' Apex and two upper corners of an equilateral triangle with side dblSp2_6, hung from the
	''' right end of the reference line.
	''' </summary>
	Dim dblFL_Mark(2, 1) As Double ' FLマーク座標保管
	''' <summary>
	''' dblTen_0 holds two points spanning the step width. dblTen_1 and dblTen_2 each hold three
	''' points on one vertical column: origin level, slab top and slab bottom.
	''' </summary>
	Dim dblTen_0(1, 1) As Double  ' 寸法点保管配列
	Dim dblTen_1(2, 1) As Double  ' 寸法点保管配列
	Dim dblTen_2(2, 1) As Double  ' 寸法点保管配列
	''' <summary>
	''' Entries 0–4 are the input numbers formatted with thousands separators. Entry 5 is the level
	''' label, copied as typed.
	''' </summary>
	Dim strMoji(5) As String
	''' <summary>
	''' Text origins, one row per strMoji entry.
	''' </summary>
	Dim dblMoji(5, 1) As Double ' 文字原点保管
	''' <summary>
	''' Direction codes 0–3 used as indexes into strMojiStr. They are remapped by mirroring and
	''' rotation.
	''' </summary>
	Dim bytMoji_Houkou(5) As Byte
	''' <summary>
	''' Direction vectors written after each text origin, set in the Load handler: code 0 is "100
	''' 0", 1 is "0 100", 2 is "-100 0", 3 is "0 -100".
	''' </summary>
	Dim strMojiStr(3) As String

	''' <summary>
	''' Extension lines are stored as consecutive start/end rows (0–1, 2–3, 4–5), and the writer
	''' steps through them two rows at a time.
	''' </summary>
	Dim dblHikidashi_0(3, 1) As Double ' 引き出し線
	Dim dblHikidashi_1(5, 1) As Double ' 引き出し線
	Dim dblHikidashi_2(5, 1) As Double ' 引き出し線

	''' <summary>
	''' The initial 50 is replaced in Coordinates_Data_Set by the dimension offset multiplied by the
	''' layer scale, before any use.
	''' </summary>
	Dim dblHanare As Double = 50 ' スラブはなれ距離
	''' <summary>
	''' Vertical end edges of the slab: row 0 is the top corner and row 1 the bottom corner, on the
	''' left and on the right.
	''' </summary>
	Dim dblHozyosen_Left(1, 1) As Double	' 補助線座標保管左
	Dim dblHozyosen_Right(1, 1) As Double	' 補助線座標保管右

	Dim dblRotates_X As Double ' 回転後X座標
	Dim dblRotates_Y As Double ' 回転後Y座標

	''' <summary>
	''' Three output buffers, concatenated into temp.txt in the order lines, points, text. They are
	''' only appended to; Command1_Click ends the application after one pass.
	''' </summary>
	Dim Write_Data_Sen As New System.Text.StringBuilder
	Public Write_Data_Ten As New System.Text.StringBuilder
	Dim Write_Data_Moji As New System.Text.StringBuilder

	Dim intCount As Short ' カウント用
	Dim dblMoji_X As Double ' 文字列X座標
	Dim dblMoji_Y As Double ' 文字列Y座標
	Dim blnMoji_Osamari As Boolean ' 文字列寸法内判定

	''' <summary>
	''' Scratch buffer for one dimension block in Write_Data_Set_Moji, emptied after each block is
	''' copied out.
	''' </summary>
	Dim Sunpou_Sen As New System.Text.StringBuilder
	''' <summary>
	''' Filled by Sen_Color_Type from the combos or from the header defaults.
	''' </summary>
	Dim dummy_lc As Short
	Dim dummy_lt As Short

	''' <summary>
	''' Set by Input_Check; Command1_Click stops before computing anything when it is True.
	''' </summary>
	Dim blnError As Boolean ' エラーの確認


	Dim blnColorChangeMode As Boolean ' 色指定の確認
	''' <summary>
	''' Holds the header value strDefMojiKiten, read in the Load handler.
	''' </summary>
	Dim udtCc As Integer

	' 図面情報保管変数
	Dim dblKitenX As Double ' 図面左上座標
	''' <summary>
	''' The origin comes from the header strHp table. All mirroring and rotation are done about this
	''' point.
	''' </summary>
	Dim dblKitenY As Double ' 図面左上座標
	''' <summary>
	''' Denominator of the current layer group's scale, taken from strHs. Paper-size distances are
	''' multiplied by it: at 1/50, an offset of 2 becomes 100 drawing units.
	''' </summary>
	Dim dblGlayScale As Double ' グレー縮尺


	' 段差スラブ断面作図１の変数
	' Option_1
	Dim dblSp1_0 As Double
	''' <summary>
	''' As used in Coordinates_Data_Set: Sp1_0 is the horizontal distance from the top step to the
	''' underside step, Sp1_1 and Sp1_3 are the left and right top depths below the origin, Sp1_2
	''' and Sp1_4 are the left and right thicknesses, and Sp1_5 is the label.
	''' </summary>
	Dim dblSp1_1 As Double
	Dim dblSp1_2 As Double
	Dim dblSp1_3 As Double
	Dim dblSp1_4 As Double
	Dim strSp1_5 As String

	' 段差スラブ断面作図２の変数
	' Option_2
	Dim dblSp2_0 As Double
	''' <summary>
	''' Read in order from surabudan2.dat. Sp2_2 is the slab length left of the origin, Sp2_1 the
	''' gap to the left dimension column and Sp2_0 the reference-line overrun beyond it. Sp2_3,
	''' Sp2_4 and Sp2_5 are the same three on the right. Sp2_6 is the triangle side, and Sp2_7 is
	''' the height of the step-width dimension above the origin.
	''' </summary>
	Dim dblSp2_1 As Double
	Dim dblSp2_2 As Double
	Dim dblSp2_3 As Double
	Dim dblSp2_4 As Double
	Dim dblSp2_5 As Double
	Dim dblSp2_6 As Double
	Dim dblSp2_7 As Double
	'
	' 色名を16進数３個に戻す処理
	Private Function ColorName(ByVal strColorName As String) As String()

		Dim strColor As String = "000000"
		Dim strTempColor(2) As String

		strColor = Microsoft.VisualBasic.Right(strColor & strColorName, 6)

		strTempColor(0) = "&H" & Microsoft.VisualBasic.Right(strColor, 2)
		strTempColor(1) = "&H" & Mid(strColor, 3, 2)
		strTempColor(2) = "&H" & Microsoft.VisualBasic.Left(strColor, 2)

		ColorName = strTempColor
	End Function

	''' <summary>
	''' Button1, which picks the fill colour, is shown and usable only while the fill check box is
	''' checked.
	''' </summary>
	Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
		If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
			Button1.Visible = True
			Button1.Enabled = True
		Else
			Button1.Visible = False
			Button1.Enabled = False
		End If
	End Sub

	' JWW作図
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

		' 入力値エラー判定
		Input_Check()
		' Coordinates_Data_Set must run before the three writers because they only read the arrays
		' it fills. All_Write_Data then joins the buffers in the fixed order lines, points, text,
		' and Data_Write saves the inputs for the next session.
		If blnError = True Then Exit Sub

		' ＪＷＣファイル書込み用座標番設定
		Coordinates_Data_Set()

		' 座標書込み（寸法）
		All_Write_Data_Set_Ten()

		' 座標書込み（線）
		All_Write_Data_Set_Sen()

		' 座標書込み（文字）
		Write_Data_Set_Moji()

		' データにまとめ込み
		All_Write_Data()

		' ファイル書込み
		Data_Write()

		' The application ends after a single draw, so the output buffers are never reused.
		Me.Close() ' フォームクローズ
		System.Windows.Forms.Application.Exit() ' アプリ終了
	End Sub

	' 中止
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close() ' フォームクローズ
		System.Windows.Forms.Application.Exit() ' アプリ終了
	End Sub

	' 設定
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		' surabudan2 is the form behind surabudan2.dat, which surabudan2_read loads into the Sp2
		' fields on every draw.
		surabudan2.Show()
	End Sub


	''' <summary>
	''' The chosen colour is kept only in PictureBox1.BackColor. The fill command and Data_Write
	''' both read it from there.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

		' 作図色選択
		If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			PictureBox1.BackColor = ColorDialog1.Color
		End If
		' ダイアログ破棄
		ColorDialog1.Dispose()
	End Sub


	'   新しいレイアウトを読み込んだ時に発生します。
	Private Sub surabudan1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The second assignment is the one that counts, so the Else branch runs and both folder
		' paths are empty. The file names used below are then resolved against the current
		' directory, and the default-setting block at the end of this handler is skipped.
		Working_Array.blnCheckState = True

		Working_Array.blnCheckState = False

		If Working_Array.blnCheckState = True Then
			' テスト用
			Working_Array.strFoldName = "d:\jww\test\surabudan\"
			Working_Array.strOutPutFoldName = "D:\Lorrevik\Desktop\"
		Else
			Working_Array.strFoldName = ""
			Working_Array.strOutPutFoldName = ""
		End If

		' 位置情報取得
		If CL.Jwc_Temp_Get(Working_Array.strFoldName & Working_Array.strFileName, 0) = False Then
			MsgBox("正常に【 jwc_temp.txt 】が読込出来ません。" & vbCrLf _
			& vbCrLf _
			& "このまま続けることができません。", MsgBoxStyle.Critical, Me.Text)
			System.Windows.Forms.Application.Exit()
			Exit Sub
		End If

		' 図面情報保管変数
		Dim dblHanare As Double ' スラブはなれ距離
		Dim intCount As Short ' カウント用

		With CL
			' The layer-group value is treated as hex text by prefixing "&H", and one is added to
			' index strHs. A group of "A" therefore reads strHs(11). The same lookup recurs
			' wherever the scale is needed.
			udtCc = .JwcTempData.SudtHeader.strDefMojiKiten
			dblGlayScale = .JwcTempData.SudtHeader.strHs(("&H" & .JwcTempData.SudtHeader.strDefGlay) + 1)
		End With

		' Asks for confirmation when the scale denominator is 20 or less. The default button is
		' No, and choosing No ends the application.
		If dblGlayScale <= 20 Then
			If MessageBox.Show("書き込むレイヤグループの縮尺が　【 1/" & dblGlayScale & " 】　ですが続けますか？。", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly) = DialogResult.No Then

				System.Windows.Forms.Application.Exit() ' アプリ終了
				Exit Sub
			End If

		End If


		' Called before JwwSunpoState is read below; its Boolean result leads to no action.
		If Working_Array.JwwSunpo.GetSunpo Then

		End If

		GetSunpoState()

		' 寸法値取得
		dblHanare = StringLength.Moji_Wide("000", CL.JwcTempData.SudtHeader.strHcw(Working_Array.JwwSunpo.JwwSunpoState.intMOJINO), CL.JwcTempData.SudtHeader.strHcd(Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)) * dblGlayScale

		' When colours are available, the nine colour strings 01–09 fill ColorType(1) to
		' ColorType(9) and string 00 fills BackColorType, each decoded through ColorName.
		' blnColorChangeMode records which case applied.
		If Working_Array.JwwColor.GetColor Then
			blnColorChangeMode = True

			With Working_Array.JwwColor
				Dim strTempColor() As String

				strTempColor = ColorName(.JwwColorType.strColor01)
				Working_Array.ColorType(1) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor02)
				Working_Array.ColorType(2) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor03)
				Working_Array.ColorType(3) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor04)
				Working_Array.ColorType(4) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor05)
				Working_Array.ColorType(5) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor06)
				Working_Array.ColorType(6) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor07)
				Working_Array.ColorType(7) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor08)
				Working_Array.ColorType(8) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor09)
				Working_Array.ColorType(9) = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
				strTempColor = ColorName(.JwwColorType.strColor00)
				Working_Array.BackColorType = Color.FromArgb(strTempColor(0), strTempColor(1), strTempColor(2))
			End With
		Else
			blnColorChangeMode = False
		End If

		' UPGRADE_WARNING: オブジェクト strMojiStr() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMojiStr(0) = "100 0"
		' UPGRADE_WARNING: オブジェクト strMojiStr() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMojiStr(1) = "0 100"
		' UPGRADE_WARNING: オブジェクト strMojiStr() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMojiStr(2) = "-100 0"
		' UPGRADE_WARNING: オブジェクト strMojiStr() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMojiStr(3) = "0 -100"

		' 文字列寸法非表示
		For intCount = 0 To 5
			' UPGRADE_ISSUE: コントロール Check1.Visible はカタログに登録されていません。詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="367764E5-F0E0-4CDA-BD83-787A2D2A8CA7"' をクリックしてください。
			Check1(intCount).Visible = False
		Next intCount

		' テキスト０クリア
		TextBox0.Text = ""

		' テキスト１クリア
		TextBox1.Text = ""

		' テキスト２クリア
		TextBox2.Text = ""

		' テキスト３クリア
		TextBox3.Text = ""

		' テキスト４クリア
		TextBox4.Text = ""

		' テキスト５クリア
		TextBox5.Text = ""


		' Restores the previous inputs over the boxes cleared above. On a first run, with no
		' surabudan.dat, the error is shown and the boxes stay empty.
		Data_Read()


		If Working_Array.blnCheckState = True Then
			Syoki_Settei_1() ' デフォルトのデータをセット
			Syoki_Settei_2() ' デフォルトのデータをセット

			surabudan2.Syoki_Settei()
		End If

	End Sub

	''' <summary>
	''' Copies the dimension line colour, extension line colour, text type and point colour from
	''' JwwSunpoState into Working_Array. The dimension line type is fixed at 1.
	''' </summary>
	Private Sub GetSunpoState()
		With Working_Array.JwwSunpo
			Working_Array.udtSunpoColorNo = .JwwSunpoState.intSENColor ' 寸法線色
			Working_Array.udtSunpoColorHikidashiNo = .JwwSunpoState.intHIKIDASHIColor ' 引出線色
			Working_Array.udtSunpoCnName = .JwwSunpoState.intMOJINO ' 文字列タイプ
			Working_Array.udtSunpoLineNo = 1 ' 寸法線タイプ

			Working_Array.udtDotColor = .JwwSunpoState.intTENColor ' 寸法点色
		End With
	End Sub

	Private Sub surabudan1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		System.Windows.Forms.Application.Exit() 'アプリケーションを終了する
	End Sub

	''' <summary>
	''' Sample input values. Assigning numbers to Text stores their string form, which Val reads
	''' back later.
	''' </summary>
	Public Sub Syoki_Settei_1()
		TextBox0.Text = 200
		TextBox1.Text = 200
		TextBox2.Text = 150
		TextBox3.Text = 100
		TextBox4.Text = 150
		TextBox5.Text = "2FL"
	End Sub

	''' <summary>
	''' Preselects the colour (Combo4) and line type (Combo5) for the reference line, the slab and
	''' the level mark, in that index order.
	''' </summary>
	Public Sub Syoki_Settei_2()
		Me.Show()

		Me.Combo4(0).SelectedIndex = 1
		Me.Combo5(0).SelectedIndex = 4

		Me.Combo4(1).SelectedIndex = 3
		Me.Combo5(1).SelectedIndex = 0

		Me.Combo4(2).SelectedIndex = 3
		Me.Combo5(2).SelectedIndex = 1

		Me.Show()
	End Sub

	''' <summary>
	''' 入力値チェック
	''' </summary>
	Public Sub Input_Check()
		' Short, so the absolute thickness is rounded to a whole number on assignment.
		Dim intTemp As Short

		' Keeps the larger of the two absolute thicknesses.
		If Math.Abs(Val(TextBox2.Text)) > Math.Abs(Val(TextBox4.Text)) Then
			intTemp = Math.Abs(Val(TextBox2.Text))
		Else
			intTemp = Math.Abs(Val(TextBox4.Text))
		End If

		' When both thicknesses are zero the width check is skipped.
		If Math.Abs(intTemp) = 0 Then
		Else
			' 小巾寸法チェック
			If Val(TextBox0.Text) <= (intTemp * 2) Then
				' Warns when the step width is not more than twice the larger thickness. With the
				' sample values, 200 <= 2 * 150 = 300, so the prompt appears.
				Dim msg As Short
				msg = MsgBox("段差スラブ巾が不足しています。続けますか？。", MsgBoxStyle.YesNo, Me.Text)
				If msg = MsgBoxResult.Yes Then ' ユーザーが［はい］ボタンをクリックした場合
					blnError = False
				Else ' ［いいえ］が選択されたなら
					TextBox1.Focus() ' フォーカスを移動して
					blnError = True ' いったん終了
					Exit Sub
				End If
			Else
				blnError = False
			End If
		End If

		' 段差値のチェック
		If Val(TextBox1.Text) - Val(TextBox3.Text) < 0 Then
			' The left depth (TextBox1) must be at least the right depth (TextBox3); for example,
			' 100 against 200 is rejected. This check runs last, so its result is the final value
			' of blnError whenever the width prompt was accepted.
			MsgBox("【左側床レベル≦右側床レベル】が作成条件です。反転で処理してください。", MsgBoxStyle.Critical, Me.Text)
			TextBox1.Focus()
			blnError = True
		Else
			blnError = False
		End If

	End Sub

	''' <summary>
	''' Reads surabudan2.dat from the output folder. The first line must contain the title text, and
	''' the next eight lines go through Val into Sp2_0 to Sp2_7, so a non-numeric line gives 0. On a
	''' wrong title, or a file too short for LineInput, the remaining fields keep their earlier
	''' values, which are zero on the first draw.
	''' </summary>
	Public Sub surabudan2_read()

		Dim strTemp As String

		Try

			Dim FileNo As Integer
			' ファイルを開きます
			FileNo = FreeFile()

			' The later FileClose() calls pass no file number, which closes every file opened with
			' FileOpen.
			FileOpen(FileNo, Working_Array.strOutPutFoldName & "surabudan2.dat", OpenMode.Input)

			'１行読み込みます
			strTemp = LineInput(FileNo)

			If InStr(strTemp, "スラブ断面作図") = 0 Then
				MsgBox("設定ファイルの読込みが出来ませんでした。設定を行ってください", MsgBoxStyle.Critical, Me.Text)
				FileClose()
				Exit Sub
			End If

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_0 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_1 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_2 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_3 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_4 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_5 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_6 = Val(strTemp)

			'１行読み込みます
			strTemp = LineInput(FileNo)
			dblSp2_7 = Val(strTemp)

		Catch ex As Exception
				MessageBox.Show(ex.Message, Me.Text)
		Finally
			' ファイルを閉じます
			FileClose()
		End Try

	End Sub

	''' <summary>
	''' 入力値の取込み
	''' </summary>
	Public Sub Get_State()
		' Val reads only the leading number, so "1,200" becomes 1 and an empty box becomes 0. The
		' label is kept as typed.
		dblSp1_0 = Val(TextBox0.Text)
		dblSp1_1 = Val(TextBox1.Text)
		dblSp1_2 = Val(TextBox2.Text)
		dblSp1_3 = Val(TextBox3.Text)
		dblSp1_4 = Val(TextBox4.Text)
		strSp1_5 = TextBox5.Text
	End Sub

	''' <summary>
	''' JWCファイル書込み用座標点数セット
	''' </summary>
	Public Sub Coordinates_Data_Set()

		' Receives the extension-line overrun past the dimension points, in drawing units.
		Dim dblTemp_1 As Double

		' Both the text-box values and the settings file must be loaded before the geometry below
		' uses them.
		Get_State() ' 入力された数値の取込み
		surabudan2_read() ' ファイル内容の読み込み

		With CL
			' Both distances come from JwwSunpoState in paper units and are scaled by the layer
			' scale.
			dblHanare = Working_Array.JwwSunpo.JwwSunpoState.dblHANARE * dblGlayScale ' 引出し線起点
			dblTemp_1 = Working_Array.JwwSunpo.JwwSunpoState.dblTSUKIDASHI * dblGlayScale ' 追い出しから寸法点までの距離
			dblKitenX = .JwcTempData.SudtHeader.strHp(1, 1)
			dblKitenY = .JwcTempData.SudtHeader.strHp(2, 1)
		End With

		' 基準線
		dblKizyun_Sen(0, 0) = dblKitenX - (dblSp2_0 + dblSp2_1 + dblSp2_2)
		dblKizyun_Sen(0, 1) = dblKitenY
		' The reference line runs from Sp2_0 + Sp2_1 + Sp2_2 left of the origin to Sp1_0 + Sp2_3 +
		' Sp2_4 + Sp2_5 right of it, along the origin's Y.
		dblKizyun_Sen(1, 0) = dblKitenX + dblSp1_0 + dblSp2_3 + dblSp2_4 + dblSp2_5
		dblKizyun_Sen(1, 1) = dblKitenY

		' スラブ上部
		dblSurabu_Upper(0, 0) = dblKitenX - dblSp2_2
		' With the origin at (0, 0) and the sample values, the left top is at Y -200 and the right
		' top at Y -100.
		dblSurabu_Upper(0, 1) = dblKitenY - dblSp1_1

		dblSurabu_Upper(1, 0) = dblKitenX + dblSp1_0 + dblSp2_3
		dblSurabu_Upper(1, 1) = dblKitenY - dblSp1_3

		' The step is detected by comparing the texts, so "200" and "200.0" count as different.
		' With the sample values, row 2 is (0, -200) and row 3 is (0, -100). Without a step, rows
		' 2 and 3 are left as they were, and the writers do not read them.
		If TextBox1.Text <> TextBox3.Text Then
			dblSurabu_Upper(2, 0) = dblKitenX
			dblSurabu_Upper(2, 1) = dblKitenY - dblSp1_1

			dblSurabu_Upper(3, 0) = dblSurabu_Upper(2, 0)
			dblSurabu_Upper(3, 1) = dblKitenY - dblSp1_3

			blnSurabu_Dansa = True
		Else
			blnSurabu_Dansa = False
		End If


		' スラブ下部
		dblSurabu_Lower(0, 0) = dblSurabu_Upper(0, 0)
		' Each bottom corner is its top corner lowered by that side's thickness: Y -350 on the
		' left and Y -250 on the right with the sample values.
		dblSurabu_Lower(0, 1) = dblSurabu_Upper(0, 1) - dblSp1_2

		dblSurabu_Lower(1, 0) = dblKitenX + dblSp1_0 + dblSp2_3
		dblSurabu_Lower(1, 1) = dblSurabu_Upper(1, 1) - dblSp1_4

		' The underside step sits Sp1_0 right of the top step. With the sample values, row 2 is
		' (200, -350) and row 3 is (200, -250).
		If TextBox1.Text <> TextBox3.Text Then
			dblSurabu_Lower(2, 0) = dblKitenX + dblSp1_0
			dblSurabu_Lower(2, 1) = dblSurabu_Lower(0, 1)

			dblSurabu_Lower(3, 0) = dblSurabu_Lower(2, 0)
			dblSurabu_Lower(3, 1) = dblSurabu_Lower(1, 1)
		End If

		' ＦＬマーク座標
		dblFL_Mark(0, 0) = dblKizyun_Sen(1, 0)
		dblFL_Mark(0, 1) = dblKizyun_Sen(1, 1)

		' Corners lie at 60 degrees from the apex, one side length away. With a side of 100, they
		' are (x - 50, y + 86.6) and (x + 50, y + 86.6).
		dblFL_Mark(1, 0) = dblFL_Mark(0, 0) - Math.Cos(60 * Math.PI / 180) * dblSp2_6
		dblFL_Mark(1, 1) = dblFL_Mark(0, 1) + Math.Sin(60 * Math.PI / 180) * dblSp2_6

		dblFL_Mark(2, 0) = dblFL_Mark(0, 0) + Math.Cos(60 * Math.PI / 180) * dblSp2_6
		dblFL_Mark(2, 1) = dblFL_Mark(1, 1)

		' スラブ部分の寸法点
		dblTen_0(0, 0) = dblKitenX
		' The step-width dimension spans the origin X to Sp1_0 right of it, raised Sp2_7 above the
		' origin.
		dblTen_0(0, 1) = dblKitenY + dblSp2_7
		dblTen_0(1, 0) = dblTen_0(0, 0) + dblSp1_0
		dblTen_0(1, 1) = dblTen_0(0, 1)

		' 候条線部分の寸法点（左）
		dblTen_1(0, 0) = dblKitenX - dblSp2_1 - dblSp2_2
		' Left column: the origin level, then the left top (Sp1_1 lower), then the left bottom
		' (Sp1_2 lower again).
		dblTen_1(0, 1) = dblKitenY

		dblTen_1(1, 0) = dblTen_1(0, 0)
		dblTen_1(1, 1) = dblKitenY - dblSp1_1

		dblTen_1(2, 0) = dblTen_1(0, 0)
		dblTen_1(2, 1) = dblTen_1(1, 1) - dblSp1_2

		' 寸法点（右）
		dblTen_2(0, 0) = dblKitenX + dblSp1_0 + dblSp2_3 + dblSp2_4
		' Right column: Sp1_0 + Sp2_3 + Sp2_4 right of the origin, with the right depth and the
		' right thickness measured downward.
		dblTen_2(0, 1) = dblKitenY

		dblTen_2(1, 0) = dblTen_2(0, 0)
		dblTen_2(1, 1) = dblTen_2(0, 1) - dblSp1_3

		dblTen_2(2, 0) = dblTen_2(0, 0)
		dblTen_2(2, 1) = dblTen_2(1, 1) - dblSp1_4

		' 補助線座標（左）
		dblHozyosen_Left(0, 0) = dblSurabu_Upper(0, 0)
		' The left edge joins the top-left and bottom-left slab corners; the right edge below does
		' the same on the right.
		dblHozyosen_Left(0, 1) = dblSurabu_Upper(0, 1)

		dblHozyosen_Left(1, 0) = dblSurabu_Lower(0, 0)
		dblHozyosen_Left(1, 1) = dblSurabu_Lower(0, 1)

		' 補助線座標（右）
		dblHozyosen_Right(0, 0) = dblSurabu_Upper(1, 0)
		dblHozyosen_Right(0, 1) = dblSurabu_Upper(1, 1)

		dblHozyosen_Right(1, 0) = dblSurabu_Lower(1, 0)
		dblHozyosen_Right(1, 1) = dblSurabu_Lower(1, 1)

		' 引出後の座標セット
		dblHikidashi_0(0, 0) = dblKitenX
		' The vertical extension lines for the step-width dimension start dblHanare above the
		' origin and end dblTemp_1 beyond the dimension points, one at the origin X and one at
		' Sp1_0 right of it.
		dblHikidashi_0(0, 1) = dblKitenY + dblHanare

		dblHikidashi_0(1, 0) = dblKitenX
		dblHikidashi_0(1, 1) = dblTen_0(0, 1) + dblTemp_1

		dblHikidashi_0(2, 0) = dblHikidashi_0(0, 0) + dblSp1_0
		dblHikidashi_0(2, 1) = dblHikidashi_0(0, 1)

		dblHikidashi_0(3, 0) = dblHikidashi_0(2, 0)
		dblHikidashi_0(3, 1) = dblHikidashi_0(1, 1)


		' 引出後の座標セット
		dblHikidashi_1(0, 0) = dblSurabu_Upper(0, 0) - dblHanare
		' Three horizontal lines on the left, at the column's three levels. Each runs from
		' dblHanare left of the slab end to dblTemp_1 past the dimension column.
		dblHikidashi_1(0, 1) = dblKitenY

		dblHikidashi_1(1, 0) = dblTen_1(0, 0) - dblTemp_1
		dblHikidashi_1(1, 1) = dblTen_1(0, 1)

		dblHikidashi_1(2, 0) = dblHikidashi_1(0, 0)
		dblHikidashi_1(2, 1) = dblTen_1(1, 1)

		dblHikidashi_1(3, 0) = dblHikidashi_1(1, 0)
		dblHikidashi_1(3, 1) = dblTen_1(1, 1)

		dblHikidashi_1(4, 0) = dblHikidashi_1(0, 0)
		dblHikidashi_1(4, 1) = dblTen_1(2, 1)

		dblHikidashi_1(5, 0) = dblHikidashi_1(3, 0)
		dblHikidashi_1(5, 1) = dblTen_1(2, 1)


		' 引出後の座標セット
		dblHikidashi_2(0, 0) = dblSurabu_Upper(1, 0) + dblHanare
		' The same three lines on the right, starting dblHanare right of the slab end and ending
		' dblTemp_1 past the right column.
		dblHikidashi_2(0, 1) = dblTen_2(0, 1)

		dblHikidashi_2(1, 0) = dblSurabu_Upper(1, 0) + dblSp2_4 + dblTemp_1
		dblHikidashi_2(1, 1) = dblHikidashi_2(0, 1)

		dblHikidashi_2(2, 0) = dblHikidashi_2(0, 0)
		dblHikidashi_2(2, 1) = dblTen_2(1, 1)

		dblHikidashi_2(3, 0) = dblHikidashi_2(1, 0)
		dblHikidashi_2(3, 1) = dblTen_2(1, 1)

		dblHikidashi_2(4, 0) = dblHikidashi_2(0, 0)
		dblHikidashi_2(4, 1) = dblTen_2(2, 1)

		dblHikidashi_2(5, 0) = dblHikidashi_2(1, 0)
		dblHikidashi_2(5, 1) = dblTen_2(2, 1)

		' 文字取得
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(0) = VB6.Format(TextBox0.Text, "##,##0")
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(1) = VB6.Format(TextBox1.Text, "##,##0")
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(2) = VB6.Format(TextBox2.Text, "##,##0")
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(3) = VB6.Format(TextBox3.Text, "##,##0")
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(4) = VB6.Format(TextBox4.Text, "##,##0")
		' UPGRADE_WARNING: オブジェクト strMoji() の下限は、同等の Visual Basic .NET 配列の下限より大きい可能性があります。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD559-655C-452C-8AA3-02B080F8AEE6"' をクリックしてください。
		strMoji(5) = TextBox5.Text

		' 文字列寸法点に座標セット
		For intCount = 0 To UBound(strMoji)
			' Places each text next to its dimension. Index 0 is horizontal (code 0); indexes 1–4
			' are vertical (code 1) beside the left or right column.
			Select Case intCount
				Case 0 ' ベース文字列
					' blnMoji_Ichi returns True when the text does not fit. Both branches centre
					' the text on the span: with a span of 200 and a text width of 60, X = 0 +
					' (200 - 60) / 2 = 70, and the Else formula gives 0 - (60 - 200) / 2 = 70.
					If (blnMoji_Ichi(strMoji(intCount), dblTen_0, 0, 1, "x")) = False Then
						dblMoji(intCount, 0) = dblMoji_X
					Else
						dblMoji(intCount, 0) = dblTen_0(0, 0) - ((Mojiretsu_Haba_Calc(strMoji(intCount), Working_Array.JwwSunpo.JwwSunpoState.intMOJINO) - dblSp1_0) / 2)
					End If

					' The text sits dblHanare above the dimension points.
					dblMoji(intCount, 1) = dblTen_0(0, 1) + dblHanare
					bytMoji_Houkou(intCount) = 0
				Case 1
					' If the text fits, it is centred between the origin level and the top.
					' Otherwise it starts at the origin-level point and runs upward past it. With
					' a depth of 200 and a width of 60, the centred start is Y -130, so the text
					' ends at -70.
					If (blnMoji_Ichi(strMoji(intCount), dblTen_1, 0, 1, "y")) = False Then
						dblMoji(intCount, 1) = dblMoji_Y
					Else
						dblMoji(intCount, 1) = dblTen_1(0, 1)
					End If
					' Vertical texts sit dblHanare left of their column.
					dblMoji(intCount, 0) = dblTen_1(1, 0) - dblHanare
					bytMoji_Houkou(intCount) = 1
				Case 2
					If (blnMoji_Ichi(strMoji(intCount), dblTen_1, 1, 2, "y")) = False Then
						dblMoji(intCount, 1) = dblMoji_Y
					Else
						' When the text does not fit, it starts one text width below the lower
						' point, as on the right.
						dblMoji(intCount, 1) = dblTen_1(2, 1) - Mojiretsu_Haba_Calc(strMoji(intCount), Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)
					End If
					dblMoji(intCount, 0) = dblTen_1(1, 0) - dblHanare
					bytMoji_Houkou(intCount) = 1
				Case 3
					' Same rule on the right column for the right top depth.
					If (blnMoji_Ichi(strMoji(intCount), dblTen_2, 0, 1, "y")) = False Then
						dblMoji(intCount, 1) = dblMoji_Y
					Else
						dblMoji(intCount, 1) = dblTen_2(0, 1)
					End If
					' Uses the right column's X, shifted left by dblHanare.
					dblMoji(intCount, 0) = dblTen_2(0, 0) - dblHanare
					bytMoji_Houkou(intCount) = 1
				Case 4
					If (blnMoji_Ichi(strMoji(intCount), dblTen_2, 1, 2, "y")) = False Then
						dblMoji(intCount, 1) = dblMoji_Y
					Else
						dblMoji(intCount, 1) = dblTen_2(2, 1) - Mojiretsu_Haba_Calc(strMoji(intCount), Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)
					End If
					dblMoji(intCount, 0) = dblTen_2(2, 0) - dblHanare
					bytMoji_Houkou(intCount) = 1
				Case 5
					' 躯体塗りつぶし文字　固定値
					dblMoji(intCount, 0) = dblFL_Mark(0, 0) + 100
					dblMoji(intCount, 1) = dblFL_Mark(0, 1)
			End Select
		Next intCount

		' 文字列方向チェック
		For intCount = 0 To UBound(bytMoji_Houkou)
			' Direction codes are mapped first because Hanten_Moji_Calc reads the mapped codes
			' when it adjusts text origins.
			bytMoji_Houkou(intCount) = Moji_Houkou_Henkan(bytMoji_Houkou(intCount))
		Next intCount

		'======================================================================================================
		' 反転処理
		'======================================================================================================
		Select Case Combo2.SelectedIndex
			' Any selection from index 1 up mirrors every point array about the origin. The text
			' origins use their own routine, which also corrects for text extent.
			Case -1, 0 ' なし
			Case Else

				For intCount = 0 To UBound(dblKizyun_Sen)
					Hanten_Calc(dblKizyun_Sen, intCount) ' 基準線
				Next intCount

				For intCount = 0 To UBound(dblSurabu_Upper)
					Hanten_Calc(dblSurabu_Upper, intCount) ' スラブ上部
				Next intCount

				For intCount = 0 To UBound(dblSurabu_Lower)
					Hanten_Calc(dblSurabu_Lower, intCount) ' スラブ下部
				Next intCount

				For intCount = 0 To UBound(dblFL_Mark)
					Hanten_Calc(dblFL_Mark, intCount) ' FLマーク
				Next intCount

				For intCount = 0 To UBound(dblTen_0)
					Hanten_Calc(dblTen_0, intCount) ' 寸法点
				Next intCount

				For intCount = 0 To UBound(dblTen_1)
					Hanten_Calc(dblTen_1, intCount) ' 寸法点（左）
				Next intCount

				For intCount = 0 To UBound(dblTen_2)
					Hanten_Calc(dblTen_2, intCount) ' 寸法点（右）
				Next intCount

				For intCount = 0 To UBound(dblHozyosen_Left)
					Hanten_Calc(dblHozyosen_Left, intCount) ' 補助線（左）
				Next intCount

				For intCount = 0 To UBound(dblHozyosen_Right)
					Hanten_Calc(dblHozyosen_Right, intCount) ' 補助線（右）
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_0)
					Hanten_Calc(dblHikidashi_0, intCount) ' 引き出し線
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_1)
					Hanten_Calc(dblHikidashi_1, intCount) ' 引き出し線
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_2)
					Hanten_Calc(dblHikidashi_2, intCount) ' 引き出し線
				Next intCount

				' 文字列座標の反転処理
				For intCount = 0 To UBound(dblMoji)
					' Needs strMoji and the already-mapped bytMoji_Houkou to shift each origin by
					' the text width or the strHch value.
					Hanten_Moji_Calc(dblMoji, intCount)
				Next intCount

		End Select

		'======================================================================================================
		' 回転処理
		'======================================================================================================
		Select Case Combo3.SelectedIndex

			' Rotation follows mirroring. Indexes -1 and 2 are matched first, so "Case 0 To 4"
			' only runs for 0, 1, 3 and 4.
			Case -1, 2 ' なし

			Case 0 To 4

				For intCount = 0 To UBound(dblKizyun_Sen)
					Kaiten_Calc(dblKizyun_Sen, intCount) ' 基準線
				Next intCount

				For intCount = 0 To UBound(dblSurabu_Upper)
					Kaiten_Calc(dblSurabu_Upper, intCount) ' スラブ上部
				Next intCount

				For intCount = 0 To UBound(dblSurabu_Lower)
					Kaiten_Calc(dblSurabu_Lower, intCount) ' スラブ下部
				Next intCount

				For intCount = 0 To UBound(dblFL_Mark)
					Kaiten_Calc(dblFL_Mark, intCount) ' FLマーク
				Next intCount

				For intCount = 0 To UBound(dblTen_0)
					Kaiten_Calc(dblTen_0, intCount) ' 寸法点
				Next intCount

				For intCount = 0 To UBound(dblTen_1)
					Kaiten_Calc(dblTen_1, intCount) ' 寸法点（左）
				Next intCount

				For intCount = 0 To UBound(dblTen_2)
					Kaiten_Calc(dblTen_2, intCount) ' 寸法点（右）
				Next intCount

				For intCount = 0 To UBound(dblHozyosen_Left)
					Kaiten_Calc(dblHozyosen_Left, intCount) ' 補助線（左）
				Next intCount

				For intCount = 0 To UBound(dblHozyosen_Right)
					Kaiten_Calc(dblHozyosen_Right, intCount) ' 補助線（右）
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_0)
					Kaiten_Calc(dblHikidashi_0, intCount) ' 引き出し線
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_1)
					Kaiten_Calc(dblHikidashi_1, intCount) ' 引き出し線
				Next intCount

				For intCount = 0 To UBound(dblHikidashi_2)
					Kaiten_Calc(dblHikidashi_2, intCount) ' 引き出し線
				Next intCount

				For intCount = 0 To UBound(dblMoji)
					' Text origins are rotated like the other points.
					Kaiten_Calc(dblMoji, intCount) ' 文字列
				Next intCount

				For intCount = 0 To UBound(bytMoji_Houkou)
					' Direction codes are turned by the same angle, so each text follows its
					' rotated dimension.
					bytMoji_Houkou(intCount) = Moji_Kaiten(bytMoji_Houkou(intCount)) ' 文字列方向
				Next intCount
		End Select

	End Sub

	''' <summary>
	''' Reflects a Y value across the origin Y: with KitenY = 500, 700 becomes 300.
	''' </summary>
	Public Function dblX_Hanten(ByVal dblTaisyoten_Y) As Double
		dblX_Hanten = dblKitenY - (dblTaisyoten_Y - dblKitenY)
	End Function

	''' <summary>
	''' Reflects an X value across the origin X: with KitenX = 1000, 1200 becomes 800.
	''' </summary>
	Public Function dblY_Hanten(ByVal dblTaisyoten_X) As Double
		dblY_Hanten = dblKitenX - (dblTaisyoten_X - dblKitenX)
	End Function

	''' <summary>
	''' アファイン変換（変換対象点座標、基準点Ｘ座標、基準点Ｙ座標、回転角）
	''' </summary>
	''' <param name="dblTarget">変換対象点座標</param>
	''' <param name="intCount">配列カウンター</param>
	''' <returns></returns>
	Public Function Afaine_Calc(ByRef dblTarget(,) As Double, ByVal intCount As Short) As Boolean
		' Rotates only row 0 about the origin, counter-clockwise, by the degrees in Combo3's
		' selected item text; intCount is not used. At 90 degrees, (X0 + 100, Y0) maps to (X0, Y0
		' + 100), within floating-point rounding.
		Dim dblRotates_X As Double ' 対象点座標−回転中心座標X
		Dim dblRotates_Y As Double ' 対象点座標−回転中心座標Y

		Afaine_Calc = True

		' 回転軸を変換点座標系に移動
		dblRotates_X = dblTarget(0, 0) - dblKitenX
		dblRotates_Y = dblTarget(0, 1) - dblKitenY

		' The item text is converted to a number on each use, so every Combo3 item must be
		' numeric.
		dblTarget(0, 0) = Math.Cos(VB6.GetItemString(Combo3, Combo3.SelectedIndex) * Math.PI / 180) * dblRotates_X - Math.Sin(VB6.GetItemString(Combo3, Combo3.SelectedIndex) * Math.PI / 180) * dblRotates_Y + dblKitenX
		dblTarget(0, 1) = Math.Sin(VB6.GetItemString(Combo3, Combo3.SelectedIndex) * Math.PI / 180) * dblRotates_X + Math.Cos(VB6.GetItemString(Combo3, Combo3.SelectedIndex) * Math.PI / 180) * dblRotates_Y + dblKitenY

	End Function

	''' <summary>
	''' 反転計算
	''' </summary>
	''' <param name="Taisyoten">反転するデータ配列</param>
	''' <param name="intCount">反転するデータのカウント</param>
	''' <returns>戻り値</returns>
	Public Function Hanten_Calc(ByRef Taisyoten(,) As Double, ByVal intCount As Short) As Boolean
		' Index 1 mirrors X only, 2 mirrors both axes, and 3 mirrors Y only; -1 and 0 leave the
		' point as it is.
		Select Case Combo2.SelectedIndex

			Case -1 ' なし
			Case 0 ' なし

			Case 1 '　１、１
				Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0))

			Case 2 '　－１、１
				Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0))
				Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))

			Case 3 '　－１、－１
				Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))

		End Select
	End Function

	' 文字列座標反転計算
	Public Function Hanten_Moji_Calc(ByRef Taisyoten(,) As Double, ByVal intCount As Short) As Boolean
		' Indexes 0–5 reach the Case Else, so widths here use the dimension text type.
		Dim moji_Type As Short

		Select Case intCount
			Case 12, 13, 15, 16
				moji_Type = CL.JwcTempData.SudtHeader.strDefMojiType
			Case Else
				moji_Type = Working_Array.JwwSunpo.JwwSunpoState.intMOJINO
		End Select

		Select Case Combo2.SelectedIndex
			Case -1 ' なし
			Case 0 ' なし

			' X only: codes stay 0/1. A horizontal text still runs right, so after mirroring its
			' origin is moved left by the text width to cover the same span. A vertical text is
			' moved right by strHch times the scale.
			Case 1 '　１、１
				Select Case bytMoji_Houkou(intCount)
					Case 0, 2 ' 左ファイン
						Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0)) - Mojiretsu_Haba_Calc(strMoji(intCount), moji_Type)
					Case Else
						Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0)) + CL.JwcTempData.SudtHeader.strHch(moji_Type) * CL.JwcTempData.SudtHeader.strHs(("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1)
				End Select

			Case 2 '　－１、１
				' Both axes: the codes are already mapped 0→2 and 1→3, so the reversed reading
				' direction covers the mirrored span and no width correction is needed.
				Select Case bytMoji_Houkou(intCount)
					Case 0, 2 ' 左ファイン
						Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0))
						Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))
					Case Else ' 右ファイン
						Taisyoten(intCount, 0) = dblY_Hanten(Taisyoten(intCount, 0))
						Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))
				End Select
			Case 3 '　－１、－１
				' Y only: codes are 2/3. A horizontal text now runs left, so its unmirrored X is
				' moved right by its width.
				Select Case bytMoji_Houkou(intCount)
					Case 0, 2 ' 左ファイン
						Taisyoten(intCount, 0) = Taisyoten(intCount, 0) + Mojiretsu_Haba_Calc(strMoji(intCount), moji_Type)
						Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))
					Case Else
						' Vertical texts: index 2 moves left by strHch times the scale, and the
						' others move right by the dimension offset times the scale.
						If intCount = 2 Then
							Taisyoten(intCount, 0) = Taisyoten(intCount, 0) - CL.JwcTempData.SudtHeader.strHch(moji_Type) * CL.JwcTempData.SudtHeader.strHs(("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1)
						Else
							Taisyoten(intCount, 0) = Taisyoten(intCount, 0) + Working_Array.JwwSunpo.JwwSunpoState.dblHANARE * CL.JwcTempData.SudtHeader.strHs(("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1)
						End If
						Taisyoten(intCount, 1) = dblX_Hanten(Taisyoten(intCount, 1))
				End Select
		End Select

	End Function

	''' <summary>
	''' 回転計算（変換のみ）
	''' </summary>
	''' <param name="Taisyoten">計算対象座標</param>
	''' <param name="intCount">点のカウント</param>
	''' <returns></returns>
	Public Function Kaiten_Calc(ByRef Taisyoten(,) As Double, ByVal intCount As Short) As Boolean
		' Copies the point into a one-row array because Afaine_Calc only transforms row 0, then
		' writes the result back.
		Dim dblTaisyoten(0, 1) As Double
		Select Case Combo3.SelectedIndex
			Case -1 ' なし
			Case 2 ' 0°
			Case 0 To 4

				dblTaisyoten(0, 0) = Taisyoten(intCount, 0)
				dblTaisyoten(0, 1) = Taisyoten(intCount, 1)
				Afaine_Calc(dblTaisyoten, intCount)
				Taisyoten(intCount, 0) = dblTaisyoten(0, 0)
				Taisyoten(intCount, 1) = dblTaisyoten(0, 1)
		End Select
	End Function

	''' <summary>
	''' 線分書き込み用データセット
	''' </summary>
	''' <param name="youso">座標データ配列</param>
	''' <param name="intStart">開始座標のカウント番号</param>
	''' <param name="intEnd">終了座標のカウント番号</param>
	''' <param name="intSen_Color">線（色）のカウント番号</param>
	''' <param name="intSen_Type">線（線種）のカウント番号</param>
	''' <param name="intType_A">種別（通常、実線）0</param>
	''' <returns>戻り値</returns>
	Public Function Write_Data_Set_Sen(ByRef youso(,) As Double, ByRef intStart As Short, ByRef intEnd As Short, ByRef intSen_Color As Short, ByRef intSen_Type As Short, ByRef intType_A As Short) As String
		' Emits one segment: a header line each for layer group, layer, type and colour, then "x1
		' y1 x2 y2".
		Dim strTemp As New System.Text.StringBuilder
		' 座標番号書込み

		If Not intSen_Color = -1 Then
			intSen_Color += 1
		Else
			intSen_Color = CL.JwcTempData.SudtHeader.strDefLineColor
		End If

		If Not intSen_Type = -1 Then
			intSen_Type += 1
		Else
			intSen_Type = CL.JwcTempData.SudtHeader.strDefLineType
		End If

		With strTemp
			.Append("lg")
			.Append(CL.JwcTempData.SudtHeader.strDefGlay)
			.Append(vbCrLf)
			.Append("ly")
			.Append(CL.JwcTempData.SudtHeader.strDefLay)
			.Append(vbCrLf)
			.Append("lt")
			.Append(intSen_Type)
			.Append(vbCrLf)
			.Append("lc")
			.Append(intSen_Color)
			.Append(vbCrLf)

			' 寸法来書き込み中
			If intType_A = 1 Then
				.Append("z3")
				.Append(vbCrLf)
				.Append(youso(intStart, 0))
				.Append(" ")
				.Append(youso(intStart, 1))
				.Append(" ")
				.Append(youso(intEnd, 0))
				.Append(" ")
				.Append(youso(intEnd, 1))
				.Append(vbCrLf)

			Else
				.Append(youso(intStart, 0))
				.Append(" ")
				.Append(youso(intStart, 1))
				.Append(" ")
				.Append(youso(intEnd, 0))
				.Append(" ")
				.Append(youso(intEnd, 1))
				.Append(vbCrLf)

			End If
		End With
		Write_Data_Set_Sen = strTemp.ToString
		strTemp.Length = 0 ' クリア文字を設定
	End Function

	' 座標書込み（線）
	Public Sub All_Write_Data_Set_Sen()
		' Writes, in order: reference line, slab top and bottom, level triangle, extension lines,
		' slab end edges and the optional fill.
		Dim intTemp As Short
		Dim intCount As Short

		With Write_Data_Sen

			' 基準線
			.Append(Write_Data_Set_Sen(dblKizyun_Sen, 0, 1, (Combo4(0).SelectedIndex), (Combo5(0).SelectedIndex), 0))

			' スラブ上部
			If blnSurabu_Dansa = True Then
				' With a step, each outline is three segments: row 0 to 2, 2 to 3 (the vertical
				' step), then 3 to 1.
				.Append(Write_Data_Set_Sen(dblSurabu_Upper, 0, 2, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
				.Append(Write_Data_Set_Sen(dblSurabu_Upper, 2, 3, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
				.Append(Write_Data_Set_Sen(dblSurabu_Upper, 3, 1, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
			Else
				.Append(Write_Data_Set_Sen(dblSurabu_Upper, 0, 1, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
			End If

			' スラブ下部
			If blnSurabu_Dansa = True Then
				.Append(Write_Data_Set_Sen(dblSurabu_Lower, 0, 2, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
				.Append(Write_Data_Set_Sen(dblSurabu_Lower, 2, 3, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
				.Append(Write_Data_Set_Sen(dblSurabu_Lower, 3, 1, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
			Else
				.Append(Write_Data_Set_Sen(dblSurabu_Lower, 0, 1, (Combo4(1).SelectedIndex), (Combo5(1).SelectedIndex), 0))
			End If

			' FLマーク
			.Append(Write_Data_Set_Sen(dblFL_Mark, 0, 1, (Combo4(2).SelectedIndex), (Combo5(2).SelectedIndex), 0))
			' Three edges close the triangle: 0–1, 1–2, 2–0.
			.Append(Write_Data_Set_Sen(dblFL_Mark, 1, 2, (Combo4(2).SelectedIndex), (Combo5(2).SelectedIndex), 0))
			.Append(Write_Data_Set_Sen(dblFL_Mark, 2, 0, (Combo4(2).SelectedIndex), (Combo5(2).SelectedIndex), 0))

			' Starting at 4 against a last pair index of 2 skips the step-width extension lines
			' when there is no step.
			If blnSurabu_Dansa Then
				intTemp = 0
			Else
				intTemp = 4
			End If
		End With

		' 主要部分（右）
		With Working_Array.JwwSunpo
			For intCount = intTemp To UBound(dblHikidashi_0) - 1 Step 2
				Write_Data_Sen.Append(Write_Data_Set_Sen(dblHikidashi_0, intCount, intCount + 1, .JwwSunpoState.intHIKIDASHIColor - 1, CL.JwcTempData.SudtHeader.strDefLineType - 1, 1)) ' 引き出し線
			Next intCount

			' The left extension lines are always drawn: three pairs, at rows 0–1, 2–3 and 4–5.
			For intCount = 0 To UBound(dblHikidashi_1) - 1 Step 2
				Write_Data_Sen.Append(Write_Data_Set_Sen(dblHikidashi_1, intCount, intCount + 1, .JwwSunpoState.intHIKIDASHIColor - 1, CL.JwcTempData.SudtHeader.strDefLineType - 1, 1)) ' 引き出し線
			Next intCount

			If blnSurabu_Dansa = True Then
				For intCount = 0 To UBound(dblHikidashi_2) - 1 Step 2
					Write_Data_Sen.Append(Write_Data_Set_Sen(dblHikidashi_2, intCount, intCount + 1, .JwwSunpoState.intHIKIDASHIColor - 1, CL.JwcTempData.SudtHeader.strDefLineType - 1, 1)) ' 引き出し線
				Next intCount
			End If
		End With

		With Write_Data_Sen
			' 補助線（左）
			For intCount = 0 To UBound(dblHozyosen_Left) - 1 Step 2
				' Each edge array holds one pair, drawn in the default line colour; the type index
				' 0 becomes line type 1.
				.Append(Write_Data_Set_Sen(dblHozyosen_Left, intCount, intCount + 1, CL.JwcTempData.SudtHeader.strDefLineColor - 1, 0, 0))
			Next intCount

			' 補助線（右）
			For intCount = 0 To UBound(dblHozyosen_Right) - 1 Step 2
				.Append(Write_Data_Set_Sen(dblHozyosen_Right, intCount, intCount + 1, CL.JwcTempData.SudtHeader.strDefLineColor - 1, 0, 0))
			Next intCount

			' The fill is a colour line "lc10" with the Win32 value of the picked colour, followed
			' by "sl" lines that each list four corners.
			If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
				' UPGRADE_WARNING: PictureBox1.BackColor オブジェクトの既定プロパティが変更されました。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				.Append("lc10 ")
				' UPGRADE_WARNING: PictureBox1.BackColor オブジェクトの既定プロパティが変更されました。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				.Append(System.Drawing.ColorTranslator.ToWin32(PictureBox1.BackColor))
				.Append(vbCrLf)
				' Without a step, one quadrilateral: top-left, top-right, bottom-right,
				' bottom-left.
				If blnSurabu_Dansa = False Then
					.Append("sl ")
					.Append(dblSurabu_Upper(0, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(0, 1))
					.Append(" ")
					.Append(dblSurabu_Upper(1, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(1, 1))
					.Append(" ")

					.Append(dblSurabu_Lower(1, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(1, 1))
					.Append(" ")
					.Append(dblSurabu_Lower(0, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(0, 1))
					.Append(vbCrLf)
				Else

					' With a step, three quadrilaterals share the edges Upper2–Lower2 and
					' Upper3–Lower3, so together they cover the stepped section without gaps.
					.Append("sl ")
					.Append(dblSurabu_Upper(0, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(0, 1))
					.Append(" ")
					.Append(dblSurabu_Upper(2, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(2, 1))
					.Append(" ")

					.Append(dblSurabu_Lower(2, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(2, 1))
					.Append(" ")
					.Append(dblSurabu_Lower(0, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(0, 1))
					.Append(vbCrLf)

					.Append("sl ")
					.Append(dblSurabu_Upper(2, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(2, 1))
					.Append(" ")
					.Append(dblSurabu_Upper(3, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(3, 1))
					.Append(" ")

					.Append(dblSurabu_Lower(3, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(3, 1))
					.Append(" ")
					.Append(dblSurabu_Lower(2, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(2, 1))
					.Append(vbCrLf)

					.Append("sl ")
					.Append(dblSurabu_Upper(3, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(3, 1))
					.Append(" ")
					.Append(dblSurabu_Upper(1, 0))
					.Append(" ")
					.Append(dblSurabu_Upper(1, 1))
					.Append(" ")

					.Append(dblSurabu_Lower(1, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(1, 1))
					.Append(" ")
					.Append(dblSurabu_Lower(3, 0))
					.Append(" ")
					.Append(dblSurabu_Lower(3, 1))
					.Append(vbCrLf)

				End If
			End If

		End With

	End Sub

	''' <summary>
	''' JWCファイル寸法点書込み用データセット
	''' </summary>
	''' <param name="youso">座標データ配列</param>
	''' <returns>戻り値</returns>
	Public Function Write_Data_Set_Ten(ByRef youso(,) As Double) As String
		' For each row, emits a "z3" line and then "pt x y".
		Dim intCount As Short
		Dim strTemp As New System.Text.StringBuilder
		With strTemp
			For intCount = 0 To UBound(youso)
				' 座標番号書込み
				.Append("z3")
				.Append(vbCrLf)
				.Append("pt ")
				.Append(youso(intCount, 0))
				.Append(" ")
				.Append(youso(intCount, 1))
				.Append(vbCrLf)
			Next
		End With
		Write_Data_Set_Ten = strTemp.ToString
		strTemp.Length = 0 ' クリア文字を設定
	End Function

	' 座標書込み（点）の開始
	Public Sub All_Write_Data_Set_Ten()
		' The point colour line is written once, before all points.
		With Write_Data_Ten
			' 点番色書込み
			.Append("pn")
			.Append(Working_Array.JwwSunpo.JwwSunpoState.intTENColor)
			.Append(vbCrLf)

			' The step-width and right-hand points exist only with a step; the left column is
			' always written.
			If blnSurabu_Dansa Then
				.Append(Write_Data_Set_Ten(dblTen_0)) 			' 段差スラブ
			End If

			.Append(Write_Data_Set_Ten(dblTen_1)) 			' 左側寸法
			If blnSurabu_Dansa Then
				.Append(Write_Data_Set_Ten(dblTen_2)) 			' 右側寸法
			End If
		End With
	End Sub

	''' <summary>
	''' Texts 0–4 become dimension blocks: font line, text type, a dimension line in Sunpou_Sen, a
	''' "cs" text, then "#". Text 5 becomes a plain "ch" text.
	''' </summary>
	Public Sub Write_Data_Set_Moji()
		' 寸法の文字列作成（表示中）

		Dim intCount As Short
		Dim moji_Type As Short
		Dim blnDisplay As Boolean

		' The label uses the header's default text type; the dimension texts use
		' JwwSunpoState.intMOJINO.
		moji_Type = CL.JwcTempData.SudtHeader.strDefMojiType

		For intCount = 0 To UBound(strMoji)
			Select Case intCount
				Case 5
					' The label is written only when Check1(5) is checked. The check boxes are
					' hidden, so this state comes only from surabudan.dat.
					If Check1(intCount).CheckState = System.Windows.Forms.CheckState.Checked Then
						With Write_Data_Moji
							.Append("cn")
							.Append(Chr(34))
							.Append("$<")
							.Append(Working_Array.JwwSunpo.JwwSunpoState.FONT)
							.Append(">")
							.Append(vbCrLf)
							.Append("cn")
							.Append(moji_Type)
							.Append(vbCrLf)
							.Append("ch ")
							.Append(dblMoji(intCount, 0))
							.Append(" ")
							.Append(dblMoji(intCount, 1))
							.Append(" ")
							.Append(strMojiStr(bytMoji_Houkou(intCount)))
							.Append(" ")
							.Append(Chr(34))
							.Append(strMoji(intCount))
							.Append(vbCrLf)
						End With
					End If
				Case Else ' 左ファイン

					' Without a step, only the left depth and thickness (indexes 1 and 2) are
					' written.
					If blnSurabu_Dansa = True Then
						blnDisplay = True
					Else
						Select Case intCount
							Case 0, 3, 4
								blnDisplay = False
							Case Else
								blnDisplay = True
						End Select
					End If

					If blnDisplay Then
						With Write_Data_Moji
							.Append("cn")
							.Append(Chr(34))
							.Append("$<")
							.Append(Working_Array.JwwSunpo.JwwSunpoState.FONT)
							.Append(">")
							.Append(vbCrLf)
							.Append("cn")
							.Append(Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)
							.Append(vbCrLf)
						End With

						' Line type 1 and the dimension colour, then "msg" and the measured pair.
						With Sunpou_Sen
							.Append("lt1")
							.Append(vbCrLf)
							.Append("lc")
							.Append(Working_Array.JwwSunpo.JwwSunpoState.intSENColor)
							.Append(vbCrLf)
							.Append("msg")
							.Append(vbCrLf)
							' Each text index maps to the point pair it measures: 0 to the step
							' width, 1 and 2 to the left depth and thickness, 3 and 4 to the right
							' ones.
							Select Case intCount
								Case 0
									.Append(Write_Data_Set_Sunpo(dblTen_0, 0, 1))
								Case 1
									.Append(Write_Data_Set_Sunpo(dblTen_1, 0, 1))
								Case 2
									.Append(Write_Data_Set_Sunpo(dblTen_1, 1, 2))
								Case 3
									.Append(Write_Data_Set_Sunpo(dblTen_2, 0, 1))
								Case 4
									.Append(Write_Data_Set_Sunpo(dblTen_2, 1, 2))
							End Select
						End With

						With Write_Data_Moji
							.Append(Sunpou_Sen.ToString())
							.Append("cs ")
							.Append(dblMoji(intCount, 0))
							.Append(" ")
							.Append(dblMoji(intCount, 1))
							.Append(" ")
							.Append(strMojiStr(bytMoji_Houkou(intCount)))
							.Append(" ")
							.Append(Chr(34))
							.Append(strMoji(intCount))
							.Append(vbCrLf)
							.Append("#")
							.Append(vbCrLf)
						End With
						' Emptied so that the next block does not repeat this dimension line.
						Sunpou_Sen.Length = 0 ' クリア文字を設定
					End If
			End Select
		Next
	End Sub

	''' <summary>
	''' JWCファイル書込み用データセット（寸法線）
	''' </summary>
	''' <param name="youso">データ配列</param>
	''' <param name="int_Start">対象データスタート</param>
	''' <param name="int_End">対象データエンド</param>
	''' <returns></returns>
	Public Function Write_Data_Set_Sunpo(ByRef youso(,) As Double, ByRef int_Start As Short, ByRef int_End As Short) As String
		' One "x1 y1 x2 y2" line for a dimension.
		Dim strTemp As New System.Text.StringBuilder
		With strTemp
			.Append(youso(int_Start, 0))
			.Append(" ")
			.Append(youso(int_Start, 1))
			.Append(" ")
			.Append(youso(int_End, 0))
			.Append(" ")
			.Append(youso(int_End, 1))
			.Append(vbCrLf)
		End With

		Write_Data_Set_Sunpo = strTemp.ToString

		strTemp.Length = 0 ' クリア文字を設定
	End Function

	''' <summary>
	''' 文字列幅の計算
	''' </summary>
	''' <returns></returns>
	Public Function Mojiretsu_Haba_Calc(ByVal Mojiretsu As String, ByVal Moji_Type As Short) As Double
		' Counts Shift-JIS bytes, so a full-width character counts twice. Width = (bytes × strHcw
		' / 2 + (bytes − 1) × strHcd / 2) × scale. For "1,200" with strHcw 3, strHcd 0.5 and scale
		' 50: (7.5 + 1) × 50 = 425. An empty string gives a negative width.
		With CL
			Mojiretsu_Haba_Calc = ((System.Text.Encoding.GetEncoding(932).GetByteCount(Mojiretsu) * .JwcTempData.SudtHeader.strHcw(Moji_Type) / 2) + (System.Text.Encoding.GetEncoding(932).GetByteCount(Mojiretsu) - 1) * .JwcTempData.SudtHeader.strHcd(Moji_Type) / 2) * .JwcTempData.SudtHeader.strHs(("&H" & .JwcTempData.SudtHeader.strDefGlay) + 1)
		End With
	End Function

	''' <summary>
	''' 文字列寸法一意判定（文字列内容、Ｘ座標保管変数、始点、終点、方向）
	''' </summary>
	''' <param name="Str_moji">文字列内容</param>
	''' <param name="x">Ｘ座標保管変数</param>
	''' <param name="Kiten_1">文字全体の始点</param>
	''' <param name="Kiten_2">文字全体の終点</param>
	''' <param name="Houkou">文字の方向</param>
	''' <returns></returns>
	Public Function blnMoji_Ichi(ByVal Str_moji As String, ByRef x(,) As Double, ByVal Kiten_1 As Short, ByVal Kiten_2 As Short, ByVal Houkou As String) As Boolean
		' Returns True when the span is no longer than the text width. It always fills dblMoji_X
		' and dblMoji_Y with a centred placement, whether or not the text fits.
		blnMoji_Ichi = False

		If Houkou = "x" Then
			If (Math.Abs(x(Kiten_2, 0) - x(Kiten_1, 0)) - Mojiretsu_Haba_Calc(Str_moji, Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)) > 0 Then
				blnMoji_Ichi = False
			Else
				blnMoji_Ichi = True
			End If

			' Horizontal: starts half the leftover span to the right of Kiten_1 and sits one
			' offset above it.
			dblMoji_X = (x(Kiten_1, 0) + (Math.Abs(x(Kiten_2, 0) - x(Kiten_1, 0)) - Mojiretsu_Haba_Calc(Str_moji, Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)) / 2)
			dblMoji_Y = x(Kiten_1, 1) + (Working_Array.JwwSunpo.JwwSunpoState.dblHANARE * CL.JwcTempData.SudtHeader.strHs(("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1))
		Else
			If (Math.Abs(x(Kiten_2, 1) - x(Kiten_1, 1)) - Mojiretsu_Haba_Calc(Str_moji, Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)) > 0 Then
				blnMoji_Ichi = False
			Else
				blnMoji_Ichi = True
			End If

			dblMoji_X = x(Kiten_1, 0) - (Working_Array.JwwSunpo.JwwSunpoState.dblHANARE * CL.JwcTempData.SudtHeader.strHs(("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1))

			' Uses the signed Y difference, so a downward span (negative) still centres the text.
			' Span 0 to -200 with a width of 60 gives -130.
			dblMoji_Y = (x(Kiten_1, 1) + ((x(Kiten_2, 1) - x(Kiten_1, 1)) - Mojiretsu_Haba_Calc(Str_moji, Working_Array.JwwSunpo.JwwSunpoState.intMOJINO)) / 2)
		End If
	End Function


	''' <summary>
	''' 文字列の方向判定処理
	''' </summary>
	''' <returns></returns>
	Public Function Moji_Hanten_Calc(ByVal Moji_Houkou As Byte) As Byte

		' Index 1 keeps codes 0/1; indexes 2 and 3 reverse them to 2/3. Codes other than 0 and 1
		' return 0.
		Select Case Combo2.SelectedIndex
			Case -1, 0 ' なし

				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Hanten_Calc = 0
					Case 1 ' 下垂直
						Moji_Hanten_Calc = 1
				End Select

			Case 1 '　１、１ 
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Hanten_Calc = 0
					Case 1 ' 下垂直
						Moji_Hanten_Calc = 1
				End Select
			Case 2 '　－１、１
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Hanten_Calc = 2
					Case 1 ' 下垂直
						Moji_Hanten_Calc = 3
				End Select
			Case 3 '　－１、－１
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Hanten_Calc = 2
					Case 1 ' 下垂直
						Moji_Hanten_Calc = 3
				End Select
		End Select

	End Function

	''' <summary>
	''' Quarter turns step the code: 90 degrees adds one, -90 subtracts one, and ±180 adds two,
	''' wrapping within 0–3. So 90 degrees maps code 3 to 0. Codes outside 0–3 return 0.
	''' </summary>
	Public Function Moji_Kaiten(ByVal Moji_Houkou As Byte) As Byte
		Select Case Combo3.SelectedIndex
			Case -1 ' なし
				Moji_Kaiten = Moji_Houkou
			Case 0, 4 ' -180° 180°
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Kaiten = 2
					Case 1 ' 下垂直
						Moji_Kaiten = 3
					Case 2 ' 下水平
						Moji_Kaiten = 0
					Case 3 ' 上垂直
						Moji_Kaiten = 1
				End Select

			Case 1 ' -90°
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Kaiten = 3
					Case 1 ' 下垂直
						Moji_Kaiten = 0
					Case 2 ' 下水平
						Moji_Kaiten = 1
					Case 3 ' 上垂直
						Moji_Kaiten = 2
				End Select

			Case 2 ' 0°
				Moji_Kaiten = Moji_Houkou
			Case 3 ' 90°
				Select Case Moji_Houkou
					Case 0 ' 上水平
						Moji_Kaiten = 1
					Case 1 ' 下垂直
						Moji_Kaiten = 2
					Case 2 ' 下水平
						Moji_Kaiten = 3
					Case 3 ' 上垂直
						Moji_Kaiten = 0
				End Select
		End Select
	End Function

	''' <summary>
	''' 文字列方向変換計算（１、１）、（－１，１）、（－１、－１）
	''' </summary>
	''' <param name="Moji_Houkou">文字列方向値</param>
	''' <returns></returns>
	Public Function Moji_Houkou_Henkan(ByVal Moji_Houkou As Byte) As Byte

		' 上水平  0
		' 下垂直  1
		' 下水平  2
		' 上垂直  3

		Select Case Combo2.SelectedIndex
			' Without mirroring the code passes through; otherwise Moji_Hanten_Calc maps it.
			Case -1, 0 ' なし
				Moji_Houkou_Henkan = Moji_Houkou
			Case Else
				Moji_Houkou_Henkan = Moji_Hanten_Calc(Moji_Houkou)
		End Select
	End Function

	' データファイル書込み
	Public Sub Data_Write()
		' Writes surabudan.dat: title, six inputs, six check states, Combo2, Combo3, three
		' Combo4/Combo5 pairs, the fill check and the colour name. Data_Read reads the same lines
		' in the same order.
		With Me
			Try

				Dim FileNo As Integer = FreeFile() ' ファイルを開きます
				Dim intCount As Short

				' Output mode replaces any previous file.
				FileOpen(FileNo, Working_Array.strOutPutFoldName & "surabudan.dat", OpenMode.Output)

				' 基本情報書込み
				PrintLine(FileNo, Text) ' フォームのタイトル（段差スラブ断面作図）を書き込みます

				' 入力データのスラブ周りを追加
				PrintLine(FileNo, TextBox0.Text)
				' Saved as typed, so Data_Read restores the exact text.
				PrintLine(FileNo, TextBox1.Text)
				PrintLine(FileNo, TextBox2.Text)
				PrintLine(FileNo, TextBox3.Text)
				PrintLine(FileNo, TextBox4.Text)
				PrintLine(FileNo, TextBox5.Text)

				' 寸法線の寸法を取得
				For intCount = 0 To 5
					' UPGRADE_WARNING: Check1.CheckState オブジェクトの既定プロパティが変更されました。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
					PrintLine(FileNo, Check1(intCount).CheckState)
				Next intCount

				' 作図オプション
				PrintLine(FileNo, Combo2.SelectedIndex)
				' Saved as indexes; -1 is stored when nothing is selected.
				PrintLine(FileNo, Combo3.SelectedIndex)

				' 基準線、段差線、基準線
				For intCount = 0 To 2
					PrintLine(FileNo, Combo4(intCount).SelectedIndex)
					PrintLine(FileNo, Combo5(intCount).SelectedIndex)
				Next intCount

				' 破断処理の有り無しを取得
				PrintLine(FileNo, Check2.CheckState)
				'UPGRADE_WARNING:. カラーコード取得方法が変更されました。
				PrintLine(FileNo, PictureBox1.BackColor.Name)

			Catch ex As Exception
				' Errors are only shown; the Finally block still closes the file.
				MessageBox.Show(ex.Message, Me.Text)
			Finally
				' ファイルを閉じます
				FileClose()
			End Try
		End With

	End Sub

	''' <summary>
	''' ｉｎｉファイル読み込み
	''' </summary>
	Public Sub Data_Read()
		' Reads surabudan.dat back into the controls in Data_Write's order. A file whose first
		' line lacks the title text is ignored without a message.
		With Me

			Try

				Dim intCount As Short
				Dim FileNo As Integer = FreeFile() ' ファイルを開きます
				Dim strTemp As String

				FileOpen(FileNo, Working_Array.strOutPutFoldName & "surabudan.dat", OpenMode.Input)

				'１行読み込みます
				strTemp = LineInput(FileNo)

				' The file is closed here because Exit Sub inside Try still runs Finally, which
				' closes it again harmlessly.
				If InStr(strTemp, "スラブ断面作図") = 0 Then
					FileClose()
					Exit Sub
				End If

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox0.Text = strTemp

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox1.Text = strTemp

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox2.Text = strTemp

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox3.Text = strTemp

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox4.Text = strTemp

				'１行読み込みます
				strTemp = LineInput(FileNo)
				TextBox5.Text = strTemp

				' 寸法線の寸法
				For intCount = 0 To 5
					' １行読み込みます
					strTemp = LineInput(FileNo)
					' UPGRADE_WARNING: Check1.CheckState オブジェクトの既定プロパティが変更されました。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
					Check1(intCount).CheckState = CInt(strTemp)
				Next

				' 作図オプション
				strTemp = LineInput(FileNo)
				' CInt throws on a non-numeric line; the Catch shows the error, and the settings
				' after that line keep their current values.
				Combo2.SelectedIndex = CInt(strTemp)

				strTemp = LineInput(FileNo)
				Combo3.SelectedIndex = CInt(strTemp)

				' 基準線、段差線、基準線
				For intCount = 0 To 2
					strTemp = LineInput(FileNo)
					Combo4(intCount).SelectedIndex = CInt(strTemp)
					strTemp = LineInput(FileNo)
					Combo5(intCount).SelectedIndex = CInt(strTemp)
				Next intCount

				' 躯体塗りつぶしの確認
				strTemp = LineInput(FileNo)
				Check2.CheckState = CInt(strTemp)

				' カラーコード取得
				strTemp = LineInput(FileNo)

				' UPGRADE_WARNING: PictureBox1.BackColor オブジェクトの既定プロパティが変更されました。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				If IsHex(strTemp) Then
					' Color.Name gives either a colour name or hex digits. Hex digits get a "#"
					' prefix before ColorTranslator.FromHtml; names are passed as they are.
					PictureBox1.BackColor = System.Drawing.ColorTranslator.FromHtml("#" & strTemp)
				Else
					' 色名から変換
					PictureBox1.BackColor = System.Drawing.ColorTranslator.FromHtml(strTemp)
				End If

			Catch ex As Exception
				MessageBox.Show(ex.Message, Me.Text)
			Finally
				' ファイルを閉じます
				FileClose()
			End Try

		End With
	End Sub

	''' <summary>
	''' HEX に変換可能な文字列か判定する
	''' </summary>
	Private Function IsHex(ByVal strString As String) As Boolean
		' Treats any text that Convert.ToInt32 accepts in base 16 as hex, and returns False on a
		' FormatException.
		Try
			Convert.ToInt32(strString, 16)
			Return True
		Catch ex As FormatException
			Return False
		End Try
	End Function

	''' <summary>
	''' Print adds no line break of its own; each buffer already ends with CrLf, so the three
	''' sections join line by line.
	''' </summary>
	Public Sub All_Write_Data()
		Dim FileNo As Integer
		' ファイルを開きます
		Try
			FileNo = FreeFile()
			FileOpen(FileNo, Working_Array.strOutPutFoldName & "temp.txt", OpenMode.Output)

			Print(FileNo, Write_Data_Sen.ToString)
			Print(FileNo, Write_Data_Ten.ToString)
			Print(FileNo, Write_Data_Moji.ToString)

		Catch ex As Exception
				MessageBox.Show(ex.Message, Me.Text)
		Finally
			' ファイルを閉じます
			FileClose()
		End Try

	End Sub

	''' <summary>
	''' 線色線種
	''' </summary>
	''' <param name="intCount">色線種のカウンター番号</param>
	Public Sub Sen_Color_Type(ByRef intCount As Short)
		' ■　色取得
		If Combo4(intCount).SelectedIndex = -1 Then
			' Unselected combos (-1) fall back to the header's default colour and type; otherwise
			' the raw index is stored, without the +1 that Write_Data_Set_Sen applies.
			dummy_lc = CL.JwcTempData.SudtHeader.strDefLineColor ' 標準線色
		Else
			dummy_lc = Combo4(intCount).SelectedIndex
		End If

		' ■　線種取得
		If Combo5(intCount).SelectedIndex = -1 Then
			dummy_lt = CL.JwcTempData.SudtHeader.strDefLineType ' 標準線種
		Else
			dummy_lt = Combo5(intCount).SelectedIndex
		End If

	End Sub

End Class
