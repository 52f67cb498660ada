''' <summary>clsCommDB: settings file, connection, server date, messages, write-back.</summary>
Public Class CommDBTests

    ''' <summary>
    ''' Settings are read back from the INI/初期設定.xml that fncSettings writes into gstrBin. A fresh
    ''' object is used so that pfc共通開始 reads the file itself rather than reusing the state left in
    ''' the helper's object.
    ''' </summary>
    <Fact>
    Public Sub Settings_AreRead_AndAMissingFileGivesFalse()
        fncSettings()
        Dim objCommDB As New clsCommDB.mclsCommDB With {.mstrPATH = gstrBin}
        Assert.True(objCommDB.pfc共通開始(Nothing))
        Assert.Equal("1", objCommDB.Xml初期設定.Xml会社)
        Assert.Equal("9999", objCommDB.Xml初期設定.XmlSuperPassWord)
        Assert.Equal(0, objCommDB.gintSYS_TYPE)

        ' A folder with no settings file in it makes pfc共通開始 return False instead of throwing.
        objCommDB.mstrPATH = IO.Path.Combine(gstrBin, "nowhere")
        Assert.False(objCommDB.pfc共通開始(Nothing))
    End Sub

    <Fact>
    Public Sub DBOpen_Connects_AndGivesFalseWhenTheServerIsDown()
        Dim objCommDB As clsCommDB.mclsCommDB = fncSettings()
        Assert.True(objCommDB.pfcDBOpen())
        Assert.Equal(ConnectionState.Open, objCommDB.mcnnMate.State)
        objCommDB.mcnnMate.Close()

        ' Only the port changes, to 1, so the connection string stays well formed and the failure
        ' comes from nothing answering there.
        objCommDB.Xml初期設定.Xmlオラクル = objCommDB.Xml初期設定.Xmlオラクル.Replace("Port=54321", "Port=1")
        Assert.False(objCommDB.pfcDBOpen())
    End Sub

    <Fact>
    Public Sub GetSysdate_GivesTheServersDateAndTime()
        Dim objCommDB As clsCommDB.mclsCommDB = fncSettings()
        objCommDB.pfcDBOpen()
        objCommDB.pfcGetSysdate()
        ' The server time arrives as a bare integer. Padding it to six digits turns 93005 into
        ' 093005, so the joined text parses as yyyyMMddHHmmss.
        Dim datServer As Date = Date.ParseExact(objCommDB.mintSYSDATE & Format(objCommDB.mintSYSDATE_Time, "000000"), "yyyyMMddHHmmss", Nothing)
        Assert.InRange((datServer - Now).TotalSeconds, -60, 60)
        objCommDB.mcnnMate.Close()
    End Sub

    <Fact>
    Public Sub GetMsg_FillsTheMessage_OrGivesFalse()
        Dim objCommDB As clsCommDB.mclsCommDB = fncSettings()
        objCommDB.pfcDBOpen()
        Assert.True(objCommDB.FncGET_MSG(90, 90))
        Assert.Equal("画面定義ファイルが読み込めませんでした。", objCommDB.mstrMsg_1)
        ' Message 90 of group 1 does not exist, so FncGET_MSG answers False.
        Assert.False(objCommDB.FncGET_MSG(90, 1))
        objCommDB.mcnnMate.Close()
    End Sub

    <Fact>
    Public Sub End_WritesTheSettingsBack()
        Dim objCommDB As clsCommDB.mclsCommDB = fncSettings()
        objCommDB.Xml初期設定.Xml担当者 = "2"
        ' psb共通終了 saves the settings to mstrPATH. A second object that starts from the same folder
        ' then sees the changed person code, and the connection string comes back unchanged.
        objCommDB.psb共通終了()

        Dim objNext As New clsCommDB.mclsCommDB With {.mstrPATH = gstrBin}
        Assert.True(objNext.pfc共通開始(Nothing))
        Assert.Equal("2", objNext.Xml初期設定.Xml担当者)
        Assert.Equal(objCommDB.Xml初期設定.Xmlオラクル, objNext.Xml初期設定.Xmlオラクル)
    End Sub

End Class
