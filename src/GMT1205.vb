''' <summary>
''' Screen modes shared by the screens of MT1205.
''' </summary>
Module GMT1205

    ''' <summary>フリー, 新規, 変更 and 削除 are 0 to 3; DisplayMode is the first mode past them.</summary>
    Public Enum eMode
        DisplayMode = 4
    End Enum

End Module
