' Dialog that edits eight slab-section drawing settings and stores them in surabudan2.dat under
' the shared output folder. On load it takes surabudan1's caption as its title. If blnCheckState
' is set, it fills defaults, and then it reloads the file, which overwrites those defaults
' whenever the read gets past the header. Saving writes surabudan1's caption as a header line,
' then the eight text boxes in order. Reading requires that header to contain a fixed marker and
' reads the boxes back in the same order, so writer and reader must change together.
Option Strict Off
Option Explicit On
Imports System

Friend Class surabudan2
    Inherits System.Windows.Forms.Form
    Dim buff As String
#Region "* 設定反映ボタンクリック処理(Command1_Click) *"
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            Dim FilNum As Integer = FreeFile() ' ファイルを開く      '.datファイル

            ' Output mode replaces any existing settings file.
            FileOpen(FilNum, strOutPutFoldName & "surabudan2.dat", OpenMode.Output)
            ' This header line is what the reader checks for its marker before trusting the rest.
            PrintLine(FilNum, surabudan1.Text)
            PrintLine(FilNum, Me.TextBox0.Text)
            PrintLine(FilNum, Me.TextBox1.Text)
            PrintLine(FilNum, Me.TextBox2.Text)
            PrintLine(FilNum, Me.TextBox3.Text)
            PrintLine(FilNum, Me.TextBox4.Text)
            PrintLine(FilNum, Me.TextBox5.Text)
            PrintLine(FilNum, Me.TextBox6.Text)
            PrintLine(FilNum, Me.TextBox7.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            ' FileClose with no arguments closes every file opened through FileOpen, not only
            ' FilNum.
            FileClose()
        End Try
        ' The form closes whether or not the save succeeded.
        Me.Hide()
        Me.Dispose()
    End Sub
#End Region
#Region "* 中止ボタンクリック処理(Command2_Click) *"
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Hide()
        Me.Dispose()
    End Sub
#End Region

#Region "* フォームロード時の処理(surabudan2_Load) *"
    Private Sub surabudan2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text = surabudan1.Text
        '初期化
        If blnCheckState = True Then
            ' Defaults are set before reading, so they stay when the file is missing or its header
            ' is rejected.
            Syoki_Settei()
        End If
        '設定ファイル再読み込み
        surabudan2_data_set()
    End Sub
#End Region

#Region "* 初期化(Syoki_Settei) *"
    Public Sub Syoki_Settei()
        ' With Option Strict Off, the integer is converted implicitly to the text "300".
        Me.TextBox0.Text = 300
        Me.TextBox1.Text = 300
        Me.TextBox2.Text = 300
        Me.TextBox3.Text = 300
        Me.TextBox4.Text = 300
        Me.TextBox5.Text = 300
        Me.TextBox6.Text = 100
        Me.TextBox7.Text = 300
    End Sub
#End Region

#Region "* 設定ファイル再読み込み(surabudan2_data_set) *"
    Public Sub surabudan2_data_set()

        Try
            ' ファイルを開く
            Dim FilNum As Integer = FreeFile()

            FileOpen(FilNum, strOutPutFoldName & "surabudan2.dat", OpenMode.Input)

            buff = LineInput(FilNum)
            ' InStr returns 0 when the marker is absent, which means the file was not written by
            ' this form's save.
            If InStr(buff, "スラブ断面作図") = 0 Then
                MsgBox("設定ファイルの読込みが出来ませんでした。設定を行ってください", MsgBoxStyle.Critical, surabudan1.Text)
                ' The Finally block still runs after Exit Sub and closes files again.
                FileClose()
                Exit Sub
            End If

            buff = LineInput(FilNum)    '画面上の寸法線上のスラブ－スラブ
            Me.TextBox0.Text = buff

            buff = LineInput(FilNum)    '画面上の文字高さ
            Me.TextBox1.Text = buff

            buff = LineInput(FilNum)    '画面上の寸法線上のスラブ－符号
            Me.TextBox2.Text = buff

            buff = LineInput(FilNum)    '画面上のフチオビ上への寸法
            Me.TextBox3.Text = buff

            buff = LineInput(FilNum)    '画面上の梁－スラブ天端
            Me.TextBox4.Text = buff

            ' The last three lines map to TextBox5 through TextBox7 in the same order the save
            ' writes them.
            buff = LineInput(FilNum)
            Me.TextBox5.Text = buff

            buff = LineInput(FilNum)
            Me.TextBox6.Text = buff

            buff = LineInput(FilNum)
            Me.TextBox7.Text = buff


        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            FileClose()
        End Try
    End Sub

#End Region

End Class
