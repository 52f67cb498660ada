''' <summary>
''' Key numbers and screen modes shared by the screens of MT1205.
''' </summary>
Module GMT1205

    Public Enum eFunctionKey
        F1登録 = 1
        F3取消 = 3
        F5前頁 = 5
        F6次頁 = 6
        F7削除 = 7
        F8検索 = 8
        F9 = 9
    End Enum

    ''' <summary>フリー, 新規, 変更 and 削除 are 0 to 3; DisplayMode is the first mode past them.</summary>
    Public Enum eMode
        DisplayMode = 4
    End Enum

End Module
