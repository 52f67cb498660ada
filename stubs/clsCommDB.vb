'********************************************************************************
' Stand-in for clsCommDB, the larger system's common class library: terminal settings file,
' database connection (PostgreSQL through Npgsql in place of Oracle), server date and messages.
'********************************************************************************
Imports System.IO
Imports System.Xml.Serialization
Imports Npgsql

Namespace clsCommDB

    Public Class mclsCommDB

        ''' <summary>The terminal settings, INI/初期設定.xml; every value is held as text.</summary>
        Public Structure 初期設定
            Public Xml会社 As String
            Public Xml店舗 As String
            Public Xml名称 As String
            Public Xml端末 As String
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As String
            Public Xmlオラクル As String
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As String
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As String
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            Public XmlLOG As String
            Public Xml端末Level As String
            Public Xml担当Level As String
            Public XmlメンテMode As String
            Public Xml実行チェック As String
            Public XmlSuperPassWord As String
            Public XmlPrintNo As String
            Public Xml検索 As String
            Public Xml処理店舗 As String
            Public XmlSYS_TYPE As String
            Public XmlSYSTEM_DIR As String
        End Structure

        Public mstrPATH As String
        Public Xml初期設定 As 初期設定
        Public mcnnMate As NpgsqlConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public gintSYS_TYPE As Integer
        Public mstrSYSTEM_DIR As String
        Public mstrMsg_1 As String

        Private ReadOnly serializer As New XmlSerializer(GetType(初期設定))

        Private Function fnc設定File() As String
            Return Path.Combine(mstrPATH, "INI", "初期設定.xml")
        End Function

        ''' <summary>Reads the settings file; False when it is missing or can't be read.</summary>
        Public Function pfc共通開始(ByVal obj As Object) As Boolean
            Try
                Using objReader As New StreamReader(fnc設定File(), System.Text.Encoding.GetEncoding("Shift_JIS"))
                    Xml初期設定 = CType(serializer.Deserialize(objReader), 初期設定)
                End Using
            Catch ex As Exception
                Return False
            End Try
            gintSYS_TYPE = CInt(Val(Xml初期設定.XmlSYS_TYPE))
            mstrSYSTEM_DIR = Xml初期設定.XmlSYSTEM_DIR
            Return True
        End Function

        ''' <summary>Opens mcnnMate with the connection string of the settings; False when the server can't be reached.</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate = New NpgsqlConnection(Xml初期設定.Xmlオラクル)
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The server's date (yyyyMMdd) and time (HHmmss).</summary>
        Public Sub pfcGetSysdate()
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT to_char(now(), 'YYYYMMDD'), to_char(now(), 'HH24MISS')")
            mintSYSDATE = CInt(objRow(0))
            mintSYSDATE_Time = CInt(objRow(1))
        End Sub

        ''' <summary>Message no1/no2 of table MSG into mstrMsg_1; False when there is none.</summary>
        Public Function FncGET_MSG(ByVal no1 As Integer, ByVal no2 As Integer) As Boolean
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT MSG_1 FROM MSG WHERE NO1 = @p0 AND NO2 = @p1", no1, no2)
            If objRow Is Nothing Then Return False
            mstrMsg_1 = CStr(objRow(0))
            Return True
        End Function

        ''' <summary>Writes Xml初期設定 back to the settings file.</summary>
        Public Sub psb共通終了()
            Using objWriter As New StreamWriter(fnc設定File(), False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                serializer.Serialize(objWriter, Xml初期設定)
            End Using
        End Sub

    End Class

    ''' <summary>Base of the stand-in code/name masters (classification, supplier, tax number).</summary>
    Public MustInherit Class mclsコード名称
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As mclsCommDB
        Public mintKAISYA As Integer
        Public mintCD As Integer

        Protected Function fnc名称_get(ByVal strTable As String, ByRef strName As String) As Boolean
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT NM FROM " & strTable & " WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mintCD)
            If objRow Is Nothing Then Return False
            strName = CStr(objRow(0))
            Return True
        End Function
    End Class

    ''' <summary>Parameterised commands shared by the stand-in master classes and dialogs.</summary>
    Public Module modDB

        Public Function fncCommand(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(strSQL, cnn)
            For intI As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & intI, If(values(intI), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>The first row of the query, or Nothing when there is none.</summary>
        Public Function fncFirstRow(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray values() As Object) As Object()
            Using cmd As NpgsqlCommand = fncCommand(cnn, strSQL, values), rdr As NpgsqlDataReader = cmd.ExecuteReader()
                If Not rdr.Read() Then Return Nothing
                Dim objRow(rdr.FieldCount - 1) As Object
                rdr.GetValues(objRow)
                Return objRow
            End Using
        End Function

        ''' <summary>All rows of the query.</summary>
        Public Function fncTable(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray values() As Object) As DataTable
            Dim tbl As New DataTable
            Using cmd As NpgsqlCommand = fncCommand(cnn, strSQL, values), rdr As NpgsqlDataReader = cmd.ExecuteReader()
                tbl.Load(rdr)
            End Using
            Return tbl
        End Function

    End Module

End Namespace
