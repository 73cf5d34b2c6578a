' Holds program-wide shared state that forms read and write directly. This includes line colour,
' layer and dimension settings, registration helpers, a colour table, and the output folder and
' temp file name. It also holds buffers for building output text.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Module Working_Array

    'JWW図面情報（線色）
    Public udtColorNo As Integer
    Public JwwColor As New GetJwwRegistColor

    'JWW図面情報（スラブ線色）
    Public udtSunpoColorNo As Integer
    Public udtSunpoTenColorNo As Integer
    Public udtSunpoLineNo As Integer
    Public udtSunpoColorHikidashiNo As Integer
    Public udtSunpoCnName As Integer 
    Public JwwSunpo As New GetJwwRegistSunpo


    'レイヤ番号・レイヤグループ
    Public udtLayNo As Integer = 99
    Public udtGlayNo As Integer = 99

    '消える寸法線を描く時の線色
    Public udtDotColor As Integer

    Public CL As New jwc_temp_read

    '「色指定」
    Public ColorType(10) As System.Drawing.Color
    Public BackColorType As System.Drawing.Color

    '部材登録チェック
    Public blnCheckState As Boolean
    '部材リストの個所番号
    Public strFoldName As String

    Public udtLineNo As Integer
    Public udtDotNo As Integer
    Public udtCnName As Integer


    ''' <summary>
    ''' Callers append file names directly, such as "surabudan2.dat", so this path must end with a
    ''' backslash.
    ''' </summary>
    Public strOutPutFoldName As String = "D:\Taro\Desktop\" 'CAD AppPath


    Public strFileName As String = "jwc_temp.txt"

    ''' <summary>
    ''' VB array bounds are upper indices, so this holds two elements, 0 and 1.
    ''' </summary>
    Public udtdblPoints(1) As Double  '頂点座標配列関を示す値(スラブ断面読込用）

    Public strWbuff As New System.Text.StringBuilder

    Public strWbuffSolid As New System.Text.StringBuilder
    'スラブ厚さ(20180403追加）
    Public udtlSunpoH As Double
End Module
