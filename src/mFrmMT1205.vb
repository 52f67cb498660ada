' Designer-generated half of a Windows Forms form, holding its label controls and per-instance
' state: a processing-mode value with its constants, item arrays, an XML screen-definition path
' with an XmlSerializer for XmlData, and function-key numbers. The constructor only calls
' InitializeComponent, and Dispose releases the component container before the base form.
Option Explicit On
Option Strict On

Imports System.Xml.Serialization
Imports cls共通処理
Imports clsTENPO
Imports clsNNSDB
Imports clsBUMON
Imports clsTANTO
Imports clsBUNRI
Imports clsTAXMF
Imports clsSIIRE
Imports clsSNAME


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmMT1205
  Inherits System.Windows.Forms.Form

  'Windows フォーム デザイナーで必要です。
  Private components As System.ComponentModel.IContainer

  Friend WithEvents lbl部門コメント As System.Windows.Forms.Label
  Friend WithEvents lbl免税区分 As System.Windows.Forms.Label
  Friend WithEvents lbl免税区分名称 As System.Windows.Forms.Label
  Friend WithEvents lbl税番号名称２ As System.Windows.Forms.Label
  Friend WithEvents lbl税番号２ As System.Windows.Forms.Label
  Friend WithEvents lbl税番号名称３ As System.Windows.Forms.Label
  Friend WithEvents lbl税番号３ As System.Windows.Forms.Label

#Region "変数-----------------------------------------------------------------"
  ''' <summary>
  ''' Holds one of the mode constants declared below, from フリー (0) to 設定 (6).
  ''' </summary>
  Private mint処理区分 As Integer
  Private Const フリー As Integer = 0
  Private Const 　新規 As Integer = 1
  Private Const 　変更 As Integer = 2
  Private Const 　削除 As Integer = 3
  Private Const 　出力 As Integer = 4
  Private Const 　印字 As Integer = 5
  Private Const 　設定 As Integer = 6

  ''' <summary>
  ''' A Visual Basic bound of 50 gives 51 elements, indexes 0 to 50, and mbln有効 has the same size.
  ''' </summary>
  Private mudt項目Data(50) As 項目

  Public mbln有効(50) As Boolean '関数で設定する
  ''' <summary>
  ''' This must stay declared above mudtItemNM and cntTextBox, because field initializers run in
  ''' declaration order. That gives those arrays bound 34, or 35 elements. If it were moved below
  ''' them, they would be sized with bound 0.
  ''' </summary>
  Private mintMax_項目 As Integer = 34
  Public mudtItemNM(mintMax_項目) As String

  Private mstr画面定義_File As String = "/INI/MT1205_部門ﾏｽﾀﾒﾝﾃ.xml"
  Private mstrXml画面定義_File As String

  Private Shift_JIS As System.Text.Encoding =
      System.Text.Encoding.GetEncoding("Shift_JIS")
  Public mXml画面定義 As New XmlData
  Private serializer As New XmlSerializer(GetType(XmlData))

  Private cntTextBox(mintMax_項目) As System.Windows.Forms.TextBox

  ''' <summary>
  ''' Bound 24 gives indexes 0 to 24, which covers every F-key constant below (1 to 17).
  ''' </summary>
  Private Fkey(24) As Boolean


  Private mblnChk_Cancel As Boolean
  Private mblnERR_On As Boolean
  Private mblnFButton_On As Boolean
  Private mconCONTROL As New Control
  Private mlbl処理区分 As New Label

  Private mintBumon As Integer
#End Region

#Region "定数-----------------------------------------------------------------"
  Private Const F終了 As Integer = 1
  Private Const F中止 As Integer = 3
  Private Const Fフリー As Integer = 5
  Private Const F新規 As Integer = 6
  Private Const F変更 As Integer = 7
  Private Const F削除 As Integer = 8
  Private Const F出力 As Integer = 9
  Private Const F検索 As Integer = 11
  Private Const F実行 As Integer = 12
  Private Const F担当 As Integer = 13
  Private Const F設定 As Integer = 17
#End Region

  Public Sub New()
    InitializeComponent()
  End Sub

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Only the disposing path releases components, and a Nothing container is skipped. The base
    ' Dispose runs in both cases.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

End Class
'********************************************************************************
'********************************************************************************
