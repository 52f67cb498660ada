' Declares two value types nested in the maintenance form mFrmMT1205. XmlData is a
' department-master record whose every field is a String, including rates, dates and flags. 項目 is
' a per-item record with a name, level, tag, line, four positions, index, tab stop, home, a
' new-entry string and two memos. Neither type contains logic, so code that fills or reads them
' has to do any numeric or date conversion itself.
Option Explicit On
Imports System.Console
Imports System.Data.OracleClient
Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form

    '宣言
#Region "パラメタークエリ用のデータセット型を記述"
    ''' <summary>
    ''' Because this is a Structure, assigning one XmlData to another copies every field rather than
    ''' sharing one instance.
    ''' </summary>
    Public Structure XmlData

        Public Xml名称 As String            '名称
        Public Xml会社 As String            '会社
        Public Xml部門 As String            '部門
        Public Xml漢字 As String            '漢字
        Public Xml仮名 As String            '仮名
        Public Xml分類 As String            '分類
        Public Xml部門区分1 As String       '部門区分1
        Public Xml部門区分2 As String       '部門区分2
        Public Xml在庫更新 As String        '在庫更新
        Public Xmlマイナス部門 As String    'マイナス部門
        ''' <summary>
        ''' The cost rate is held as text, so it must be converted wherever it is used in a
        ''' calculation.
        ''' </summary>
        Public Xml部門原価率 As String      '部門原価率
        Public Xml委託区分 As String        '委託区分
        Public Xml消化区分 As String        '消化区分
        Public Xml委託仕入先 As String      '委託仕入先
        Public Xml顧客履歴 As String        '顧客履歴
        Public Xml顧客更新 As String        '顧客更新
        Public Xml顧客ポイント As String    '顧客ポイント
        Public Xml税区分売上 As String      '税区分(売上)
        Public Xml税区分仕入 As String      '税区分（仕入)
        Public Xml税番号 As String          '税番号
        Public Xml売上値引 As String        '売り上げ値引き
        ''' <summary>
        ''' The discount start and end dates are plain strings, and no format is enforced at this
        ''' level.
        ''' </summary>
        Public Xml売上値引開始 As String    '売上値引き開始日
        Public Xml売上値引終了 As String    '売上値引き終了日
        Public Xml値引対象1 As String       '値引対象1
        Public Xml値引対象2 As String       '値引対象2
        Public Xmlゾーン As String          'ゾーン
        Public Xml免税区分 As String        ' 免税区分
        Public Xml税番号2 As String        ' 税番号2
        Public Xml税番号3 As String        ' 税番号3

    End Structure
#End Region

#Region "構成体"
    ''' <summary>
    ''' 項目 is also a Structure, so elements stored in an array must be changed in place through the
    ''' array, because a copied element does not write back.
    ''' </summary>
    Public Structure 項目
        Public mstrName As String
        Public mintLevel As Integer
        Public mintTag As Integer
        Public mintLine As Integer
        Public mintPos1 As Integer
        Public mintPos2 As Integer
        Public mintPos3 As Integer
        Public mintPos4 As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mstrNewSet As String
        Public mstrMemo1 As String
        Public mstrMemo2 As String

    End Structure
#End Region

End Class
