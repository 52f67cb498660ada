' Lays out the item rows of this form from a table of per-item settings and records which items
' are active. Each row's label, text box and optional companion label is positioned from the
' settings for its index, and receives its tab order and input limits. A row is shown only when
' its item level passes the terminal or staff threshold. Every index also copies its memo value
' into mudtItemNM. At the end, the array of enabled flags is handed to gobjBumon, so mudt項目Data
' and both level thresholds must be loaded before this runs.
Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole field layout in one pass over item indexes 2 through mintMax_項目, with one
    ''' Case per known index. Most cases follow the same order: hide the controls, clear both
    ''' enabled flags, test the item level, then show, place and limit the controls and set the flag
    ''' to True. A row that fails the test therefore ends hidden and disabled. mudtItemNM,
    ''' mudt項目Data and mbln有効 must each hold at least mintMax_項目 + 1 elements, or the indexing
    ''' throws an out-of-range exception.
    ''' </summary>
    Private Sub sub画面項目セット処理()

        ' Indexes 0 and 1 are copied here because the loop starts at 2. They get their memo value
        ' but no screen controls are placed for them in this method.
        mudtItemNM(0) = mudt項目Data(0).mstrMemo2
        mudtItemNM(1) = mudt項目Data(1).mstrMemo2

        Dim i As Integer
        ' If mintMax_項目 is below 2 the loop body never runs, but the copies for 0 and 1 and the
        ' final flag hand-off still happen. Indexes without a Case below (26, 27, 29 to 32, and
        ' anything above 34) only get their memo copy, and their enabled flags are left as they
        ' were.
        For i = 2 To mintMax_項目
            ' The copy comes before the Select, so it happens for every index in the loop. This
            ' includes index 28 when that case exits early through Continue For.
            mudtItemNM(i) = mudt項目Data(i).mstrMemo2

            ' Each Case is tied to a fixed item index, so the meaning of an index in mudt項目Data
            ' must match the controls used in its Case. Moving an item to another index means
            ' moving its Case too.
            Select Case i
                Case 2                                         '部門コード
                    ' The department code row is the one case with no level test. Both flags are
                    ' cleared and then set to True at the end of the case, so index 2 is always
                    ' visible and enabled whatever its mintLevel holds.
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    ' The department comment label's Visible is not set here, unlike the companion
                    ' labels of later rows. It keeps whatever visibility it already had, though it
                    ' is still moved onto this row.
                    lbl部門.Visible = True
                    txt部門.Visible = True

                    ' The row's caption comes from mstrName. The three controls share mintLine as
                    ' their Top, so they sit on one line. mintPos1, mintPos2 and mintPos3 give the
                    ' Left of the label, the text box and the comment label in that order.
                    lbl部門.Text = mudt項目Data(i).mstrName
                    lbl部門.Top = mudt項目Data(i).mintLine
                    txt部門.Top = mudt項目Data(i).mintLine
                    lbl部門コメント.Top = mudt項目Data(i).mintLine

                    lbl部門.Left = mudt項目Data(i).mintPos1
                    txt部門.Left = mudt項目Data(i).mintPos2
                    lbl部門コメント.Left = mudt項目Data(i).mintPos3
                    ' mintIndex sets the tab order. mintTabStop is assigned to a Boolean property,
                    ' so Visual Basic converts it: 0 gives False and any other value gives True.
                    txt部門.TabIndex = mudt項目Data(i).mintIndex
                    txt部門.TabStop = mudt項目Data(i).mintTabStop

                    ' The character limit and the byte limit are both 4, so the two checks agree
                    ' on the field width.
                    txt部門.MaxLength = 4
                    txt部門.NnsMaxByte = 4
                    ' Setting the flag last means both flags stay False for this index only if an
                    ' exception interrupts the case.
                    mbln有効(i) = True


                Case 3                                          '漢字
                    ' Hiding first matters because the same controls may be visible from the
                    ' designer or from an earlier call. Without this step, a row that fails the
                    ' level test below would stay on screen.
                    lbl漢字.Visible = False
                    txt漢字.Visible = False
                    ' Clearing both flags before the test guarantees that a failed test leaves
                    ' index 3 marked disabled in the form and in gobjBumon's current array.
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    ' A level of 0 or below switches the row off regardless of the thresholds, so
                    ' 0 in the settings table works as a hard off.
                    If mudt項目Data(i).mintLevel > 0 Then
                        ' The row shows when its level reaches either threshold. For example, with
                        ' mintLevel 3, terminal level 5 and staff level 2, the first test fails
                        ' but 3 >= 2 passes, so the row appears. Or evaluates both sides, which is
                        ' harmless here because neither side has side effects.
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl漢字.Visible = True
                            txt漢字.Visible = True

                            ' Layout uses the same fields as the other rows: mintLine for Top,
                            ' mintPos1 for the label and mintPos2 for the box. This row has no
                            ' companion label, so mintPos3 is not read.
                            lbl漢字.Text = mudt項目Data(i).mstrName
                            lbl漢字.Top = mudt項目Data(i).mintLine
                            txt漢字.Top = mudt項目Data(i).mintLine

                            lbl漢字.Left = mudt項目Data(i).mintPos1
                            txt漢字.Left = mudt項目Data(i).mintPos2
                            txt漢字.TabIndex = mudt項目Data(i).mintIndex
                            txt漢字.TabStop = mudt項目Data(i).mintTabStop

                            ' The character and byte limits are both 20.
                            txt漢字.MaxLength = 20
                            txt漢字.NnsMaxByte = 20
                            ' The flag turns True only on this path, so it stays False whenever
                            ' the row is hidden.
                            mbln有効(i) = True
                        End If
                    End If

                ' The kana row is built like the kanji row, with no companion label.
                Case 4                                         '仮名
                    lbl仮名.Visible = False
                    txt仮名.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    ' The gate is the same two-step level test as every other gated row. A level
                    ' of 0 keeps the kana field hidden and disabled.
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl仮名.Visible = True
                            txt仮名.Visible = True

                            lbl仮名.Text = mudt項目Data(i).mstrName
                            lbl仮名.Top = mudt項目Data(i).mintLine
                            txt仮名.Top = mudt項目Data(i).mintLine

                            lbl仮名.Left = mudt項目Data(i).mintPos1
                            txt仮名.Left = mudt項目Data(i).mintPos2
                            ' Unlike its neighbours, this row sets no MaxLength or NnsMaxByte. The
                            ' kana box keeps whatever limits it already had.
                            txt仮名.TabIndex = mudt項目Data(i).mintIndex
                            txt仮名.TabStop = mudt項目Data(i).mintTabStop
                            mbln有効(i) = True
                        End If
                    End If

                ' The classification row has a companion name label, shown and hidden together
                ' with the label and box. All three are hidden first so they never show partly.
                Case 5                                         '分類
                    lbl分類.Visible = False
                    txt分類.Visible = False
                    lbl分類名称.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl分類.Visible = True
                            txt分類.Visible = True
                            lbl分類名称.Visible = True

                            lbl分類.Text = mudt項目Data(i).mstrName
                            lbl分類.Top = mudt項目Data(i).mintLine
                            txt分類.Top = mudt項目Data(i).mintLine
                            ' All three controls take the same Top from mintLine. The name label
                            ' takes its Left from mintPos3.
                            lbl分類名称.Top = mudt項目Data(i).mintLine

                            lbl分類.Left = mudt項目Data(i).mintPos1
                            txt分類.Left = mudt項目Data(i).mintPos2
                            lbl分類名称.Left = mudt項目Data(i).mintPos3
                            txt分類.TabIndex = mudt項目Data(i).mintIndex
                            txt分類.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 4, the same width as the department code.
                            txt分類.MaxLength = 4
                            txt分類.NnsMaxByte = 4
                            mbln有効(i) = True
                        End If
                    End If

                ' The division-1 row has a one-character entry box and a comment label. The three
                ' controls are hidden together before the level test.
                Case 6                                       '部門区分１
                    lbl部門区分１.Visible = False
                    txt部門区分１.Visible = False
                    lbl部門区分１コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        ' Passing either threshold shows all three controls and enables index 6.
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl部門区分１.Visible = True
                            txt部門区分１.Visible = True
                            lbl部門区分１コメント.Visible = True

                            lbl部門区分１.Text = mudt項目Data(i).mstrName
                            lbl部門区分１.Top = mudt項目Data(i).mintLine
                            txt部門区分１.Top = mudt項目Data(i).mintLine
                            lbl部門区分１コメント.Top = mudt項目Data(i).mintLine

                            lbl部門区分１.Left = mudt項目Data(i).mintPos1
                            txt部門区分１.Left = mudt項目Data(i).mintPos2
                            lbl部門区分１コメント.Left = mudt項目Data(i).mintPos3
                            txt部門区分１.TabIndex = mudt項目Data(i).mintIndex
                            txt部門区分１.TabStop = mudt項目Data(i).mintTabStop

                            ' The one-character width applies to both the character count and the
                            ' byte count.
                            txt部門区分１.MaxLength = 1
                            txt部門区分１.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' Same shape as the previous row, on index 7, with its own one-character field and
                ' comment label.
                Case 7                                     '部門区分２
                    lbl部門区分２.Visible = False
                    txt部門区分２.Visible = False
                    lbl部門区分２コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl部門区分２.Visible = True
                            txt部門区分２.Visible = True
                            lbl部門区分２コメント.Visible = True

                            lbl部門区分２.Text = mudt項目Data(i).mstrName
                            lbl部門区分２.Top = mudt項目Data(i).mintLine
                            txt部門区分２.Top = mudt項目Data(i).mintLine
                            lbl部門区分２コメント.Top = mudt項目Data(i).mintLine

                            lbl部門区分２.Left = mudt項目Data(i).mintPos1
                            txt部門区分２.Left = mudt項目Data(i).mintPos2
                            lbl部門区分２コメント.Left = mudt項目Data(i).mintPos3
                            txt部門区分２.TabIndex = mudt項目Data(i).mintIndex
                            txt部門区分２.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1, matching division 1.
                            txt部門区分２.MaxLength = 1
                            txt部門区分２.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The stock-update row on index 8 has a one-character field and a comment label
                ' placed at mintPos3.
                Case 8                                      '在庫更新
                    lbl在庫更新.Visible = False
                    txt在庫更新.Visible = False
                    lbl在庫更新コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl在庫更新.Visible = True
                            txt在庫更新.Visible = True
                            lbl在庫更新コメント.Visible = True

                            lbl在庫更新.Text = mudt項目Data(i).mstrName
                            lbl在庫更新.Top = mudt項目Data(i).mintLine
                            txt在庫更新.Top = mudt項目Data(i).mintLine
                            lbl在庫更新コメント.Top = mudt項目Data(i).mintLine

                            lbl在庫更新.Left = mudt項目Data(i).mintPos1
                            txt在庫更新.Left = mudt項目Data(i).mintPos2
                            lbl在庫更新コメント.Left = mudt項目Data(i).mintPos3
                            txt在庫更新.TabIndex = mudt項目Data(i).mintIndex
                            txt在庫更新.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt在庫更新.MaxLength = 1
                            txt在庫更新.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The minus-department row on index 9 follows the same hide, test and show order
                ' with a one-character field.
                Case 9                                      'マイナス部門
                    lblマイナス部門.Visible = False
                    txtマイナス部門.Visible = False
                    lblマイナス部門コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lblマイナス部門.Visible = True
                            txtマイナス部門.Visible = True
                            lblマイナス部門コメント.Visible = True

                            lblマイナス部門.Text = mudt項目Data(i).mstrName
                            lblマイナス部門.Top = mudt項目Data(i).mintLine
                            txtマイナス部門.Top = mudt項目Data(i).mintLine
                            lblマイナス部門コメント.Top = mudt項目Data(i).mintLine

                            lblマイナス部門.Left = mudt項目Data(i).mintPos1
                            txtマイナス部門.Left = mudt項目Data(i).mintPos2
                            lblマイナス部門コメント.Left = mudt項目Data(i).mintPos3
                            txtマイナス部門.TabIndex = mudt項目Data(i).mintIndex
                            txtマイナス部門.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txtマイナス部門.MaxLength = 1
                            txtマイナス部門.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The cost-rate row has only a label and a box, with no companion label to hide or
                ' place.
                Case 10                                      '部門原価率
                    lbl部門原価率.Visible = False
                    txt部門原価率.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False

                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl部門原価率.Visible = True
                            txt部門原価率.Visible = True

                            lbl部門原価率.Text = mudt項目Data(i).mstrName
                            lbl部門原価率.Top = mudt項目Data(i).mintLine
                            txt部門原価率.Top = mudt項目Data(i).mintLine

                            lbl部門原価率.Left = mudt項目Data(i).mintPos1
                            txt部門原価率.Left = mudt項目Data(i).mintPos2
                            txt部門原価率.TabIndex = mudt項目Data(i).mintIndex
                            txt部門原価率.TabStop = mudt項目Data(i).mintTabStop

                            ' The widest allowed value, 99.99, is exactly five characters, so
                            ' MaxLength 5 fits it. NnsMaxValue also caps the value at 99.99 on top
                            ' of the length.
                            txt部門原価率.MaxLength = 5
                            txt部門原価率.NnsMaxByte = 5
                            txt部門原価率.NnsMaxValue = 99.99D
                            mbln有効(i) = True
                        End If
                    End If

                ' The consignment-type row on index 11 has a one-character field and a comment
                ' label.
                Case 11                                    '委託区分
                    lbl委託区分.Visible = False
                    txt委託区分.Visible = False
                    lbl委託区分コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl委託区分.Visible = True
                            txt委託区分.Visible = True
                            lbl委託区分コメント.Visible = True

                            lbl委託区分.Text = mudt項目Data(i).mstrName
                            lbl委託区分.Top = mudt項目Data(i).mintLine
                            txt委託区分.Top = mudt項目Data(i).mintLine
                            lbl委託区分コメント.Top = mudt項目Data(i).mintLine

                            lbl委託区分.Left = mudt項目Data(i).mintPos1
                            txt委託区分.Left = mudt項目Data(i).mintPos2
                            lbl委託区分コメント.Left = mudt項目Data(i).mintPos3
                            txt委託区分.TabIndex = mudt項目Data(i).mintIndex
                            txt委託区分.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt委託区分.MaxLength = 1
                            txt委託区分.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The digestion-type row on index 12 has a one-character field and a comment
                ' label.
                Case 12                                         '消化区分
                    lbl消化区分.Visible = False
                    txt消化区分.Visible = False
                    lbl消化区分コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl消化区分.Visible = True
                            txt消化区分.Visible = True
                            lbl消化区分コメント.Visible = True

                            lbl消化区分.Text = mudt項目Data(i).mstrName
                            lbl消化区分.Top = mudt項目Data(i).mintLine
                            txt消化区分.Top = mudt項目Data(i).mintLine
                            lbl消化区分コメント.Top = mudt項目Data(i).mintLine

                            lbl消化区分.Left = mudt項目Data(i).mintPos1
                            txt消化区分.Left = mudt項目Data(i).mintPos2
                            lbl消化区分コメント.Left = mudt項目Data(i).mintPos3
                            txt消化区分.TabIndex = mudt項目Data(i).mintIndex
                            txt消化区分.TabStop = mudt項目Data(i).mintTabStop

                            txt消化区分.MaxLength = 1
                            txt消化区分.NnsMaxByte = 1
                            ' The field is given the character list "01" alongside its
                            ' one-character width, so its accepted entries come from that
                            ' two-character list.
                            txt消化区分.NnsOnlyChar = "01"
                            mbln有効(i) = True
                        End If
                    End If

                ' The consignment-supplier row on index 13 has a six-character code field and a
                ' name label at mintPos3.
                Case 13                                          '委託仕入先
                    lbl委託仕入先.Visible = False
                    txt委託仕入先.Visible = False
                    lbl委託仕入先名称.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl委託仕入先.Visible = True
                            txt委託仕入先.Visible = True
                            lbl委託仕入先名称.Visible = True

                            lbl委託仕入先.Text = mudt項目Data(i).mstrName
                            lbl委託仕入先.Top = mudt項目Data(i).mintLine
                            txt委託仕入先.Top = mudt項目Data(i).mintLine
                            lbl委託仕入先名称.Top = mudt項目Data(i).mintLine

                            lbl委託仕入先.Left = mudt項目Data(i).mintPos1
                            txt委託仕入先.Left = mudt項目Data(i).mintPos2
                            lbl委託仕入先名称.Left = mudt項目Data(i).mintPos3
                            txt委託仕入先.TabIndex = mudt項目Data(i).mintIndex
                            txt委託仕入先.TabStop = mudt項目Data(i).mintTabStop

                            ' The character and byte limits are both 6.
                            txt委託仕入先.MaxLength = 6
                            txt委託仕入先.NnsMaxByte = 6
                            mbln有効(i) = True
                        End If

                    End If

                ' The customer-history row on index 14 has a one-character field and a comment
                ' label.
                Case 14                                          '顧客履歴
                    lbl顧客履歴.Visible = False
                    txt顧客履歴.Visible = False
                    lbl顧客履歴コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl顧客履歴.Visible = True
                            txt顧客履歴.Visible = True
                            lbl顧客履歴コメント.Visible = True

                            lbl顧客履歴.Text = mudt項目Data(i).mstrName
                            lbl顧客履歴.Top = mudt項目Data(i).mintLine
                            txt顧客履歴.Top = mudt項目Data(i).mintLine
                            lbl顧客履歴コメント.Top = mudt項目Data(i).mintLine

                            lbl顧客履歴.Left = mudt項目Data(i).mintPos1
                            txt顧客履歴.Left = mudt項目Data(i).mintPos2
                            lbl顧客履歴コメント.Left = mudt項目Data(i).mintPos3
                            txt顧客履歴.TabIndex = mudt項目Data(i).mintIndex
                            txt顧客履歴.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt顧客履歴.MaxLength = 1
                            txt顧客履歴.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If


                ' The customer-update row on index 15 is built the same way as the
                ' customer-history row just above it.
                Case 15                                          '顧客更新
                    lbl顧客更新.Visible = False
                    txt顧客更新.Visible = False
                    lbl顧客更新コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl顧客更新.Visible = True
                            txt顧客更新.Visible = True
                            lbl顧客更新コメント.Visible = True

                            lbl顧客更新.Text = mudt項目Data(i).mstrName
                            lbl顧客更新.Top = mudt項目Data(i).mintLine
                            txt顧客更新.Top = mudt項目Data(i).mintLine
                            lbl顧客更新コメント.Top = mudt項目Data(i).mintLine

                            lbl顧客更新.Left = mudt項目Data(i).mintPos1
                            txt顧客更新.Left = mudt項目Data(i).mintPos2
                            lbl顧客更新コメント.Left = mudt項目Data(i).mintPos3
                            txt顧客更新.TabIndex = mudt項目Data(i).mintIndex
                            txt顧客更新.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt顧客更新.MaxLength = 1
                            txt顧客更新.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The customer-point row on index 16 has a two-character field and a name label.
                Case 16                                          '顧客ポイント
                    lbl顧客ポイント.Visible = False
                    txt顧客ポイント.Visible = False
                    lbl顧客ポイント名称.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl顧客ポイント.Visible = True
                            txt顧客ポイント.Visible = True
                            lbl顧客ポイント名称.Visible = True

                            lbl顧客ポイント.Text = mudt項目Data(i).mstrName
                            lbl顧客ポイント.Top = mudt項目Data(i).mintLine
                            txt顧客ポイント.Top = mudt項目Data(i).mintLine
                            lbl顧客ポイント名称.Top = mudt項目Data(i).mintLine

                            lbl顧客ポイント.Left = mudt項目Data(i).mintPos1
                            txt顧客ポイント.Left = mudt項目Data(i).mintPos2
                            lbl顧客ポイント名称.Left = mudt項目Data(i).mintPos3
                            txt顧客ポイント.TabIndex = mudt項目Data(i).mintIndex
                            txt顧客ポイント.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 2.
                            txt顧客ポイント.MaxLength = 2
                            txt顧客ポイント.NnsMaxByte = 2
                            mbln有効(i) = True
                        End If
                    End If

                ' The sales tax-type row on index 17 has a one-character field and a comment
                ' label.
                Case 17                                         '税区分売上
                    lbl税区分売上.Visible = False
                    txt税区分売上.Visible = False
                    lbl税区分売上コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl税区分売上.Visible = True
                            txt税区分売上.Visible = True
                            lbl税区分売上コメント.Visible = True

                            lbl税区分売上.Text = mudt項目Data(i).mstrName
                            lbl税区分売上.Top = mudt項目Data(i).mintLine
                            txt税区分売上.Top = mudt項目Data(i).mintLine
                            lbl税区分売上コメント.Top = mudt項目Data(i).mintLine

                            lbl税区分売上.Left = mudt項目Data(i).mintPos1
                            txt税区分売上.Left = mudt項目Data(i).mintPos2
                            lbl税区分売上コメント.Left = mudt項目Data(i).mintPos3
                            txt税区分売上.TabIndex = mudt項目Data(i).mintIndex
                            txt税区分売上.TabStop = mudt項目Data(i).mintTabStop

                            txt税区分売上.MaxLength = 1
                            txt税区分売上.NnsMaxByte = 1
                            ' The accepted characters are "012", one more than the digestion-type
                            ' field allows.
                            txt税区分売上.NnsOnlyChar = "012"
                            mbln有効(i) = True
                        End If
                    End If

                ' The purchase tax-type row on index 18 mirrors the sales tax-type row, including
                ' the same "012" list below.
                Case 18                                             '税区分仕入
                    lbl税区分仕入.Visible = False
                    txt税区分仕入.Visible = False
                    lbl税区分仕入コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl税区分仕入.Visible = True
                            txt税区分仕入.Visible = True
                            lbl税区分仕入コメント.Visible = True

                            lbl税区分仕入.Text = mudt項目Data(i).mstrName
                            lbl税区分仕入.Top = mudt項目Data(i).mintLine
                            txt税区分仕入.Top = mudt項目Data(i).mintLine
                            lbl税区分仕入コメント.Top = mudt項目Data(i).mintLine

                            lbl税区分仕入.Left = mudt項目Data(i).mintPos1
                            txt税区分仕入.Left = mudt項目Data(i).mintPos2
                            lbl税区分仕入コメント.Left = mudt項目Data(i).mintPos3
                            txt税区分仕入.TabIndex = mudt項目Data(i).mintIndex
                            txt税区分仕入.TabStop = mudt項目Data(i).mintTabStop

                            ' The one-character limits plus the "012" list match index 17 exactly.
                            txt税区分仕入.MaxLength = 1
                            txt税区分仕入.NnsMaxByte = 1
                            txt税区分仕入.NnsOnlyChar = "012"
                            mbln有効(i) = True
                        End If
                    End If

                ' The tax-number row on index 19 has a two-character field and a name label.
                ' Indexes 33 and 34 repeat this shape.
                Case 19                                             '税番号
                    lbl税番号.Visible = False
                    txt税番号.Visible = False
                    lbl税番号名称.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl税番号.Visible = True
                            txt税番号.Visible = True
                            lbl税番号名称.Visible = True

                            lbl税番号.Text = mudt項目Data(i).mstrName
                            lbl税番号.Top = mudt項目Data(i).mintLine
                            txt税番号.Top = mudt項目Data(i).mintLine
                            lbl税番号名称.Top = mudt項目Data(i).mintLine

                            lbl税番号.Left = mudt項目Data(i).mintPos1
                            txt税番号.Left = mudt項目Data(i).mintPos2
                            lbl税番号名称.Left = mudt項目Data(i).mintPos3
                            txt税番号.TabIndex = mudt項目Data(i).mintIndex
                            txt税番号.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 2.
                            txt税番号.MaxLength = 2
                            txt税番号.NnsMaxByte = 2
                            mbln有効(i) = True
                        End If
                    End If

                ' The sales discount-rate row on index 20 has only a label and a box.
                Case 20                                        '売上値引率
                    lbl売上値引率.Visible = False
                    txt売上値引率.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl売上値引率.Visible = True
                            txt売上値引率.Visible = True

                            lbl売上値引率.Text = mudt項目Data(i).mstrName
                            lbl売上値引率.Top = mudt項目Data(i).mintLine
                            txt売上値引率.Top = mudt項目Data(i).mintLine

                            lbl売上値引率.Left = mudt項目Data(i).mintPos1
                            txt売上値引率.Left = mudt項目Data(i).mintPos2
                            txt売上値引率.TabIndex = mudt項目Data(i).mintIndex
                            txt売上値引率.TabStop = mudt項目Data(i).mintTabStop

                            ' This field gets the same five-character width as the cost rate, but
                            ' only the length and byte limits apply. No NnsMaxValue is set here.
                            txt売上値引率.MaxLength = 5
                            txt売上値引率.NnsMaxByte = 5
                            mbln有効(i) = True
                        End If
                    End If

                ' The discount-start row on index 21 has only a label and a box.
                Case 21                                            '売上値引開始
                    lbl売上値引開始.Visible = False
                    txt売上値引開始.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl売上値引開始.Visible = True
                            txt売上値引開始.Visible = True

                            lbl売上値引開始.Text = mudt項目Data(i).mstrName
                            lbl売上値引開始.Top = mudt項目Data(i).mintLine
                            txt売上値引開始.Top = mudt項目Data(i).mintLine

                            lbl売上値引開始.Left = mudt項目Data(i).mintPos1
                            txt売上値引開始.Left = mudt項目Data(i).mintPos2
                            txt売上値引開始.TabIndex = mudt項目Data(i).mintIndex
                            txt売上値引開始.TabStop = mudt項目Data(i).mintTabStop

                            ' The character and byte limits are both 8.
                            txt売上値引開始.MaxLength = 8
                            txt売上値引開始.NnsMaxByte = 8
                            mbln有効(i) = True
                        End If
                    End If

                ' The discount-end row on index 22 is built like the discount-start row, with the
                ' same 8-character limits.
                Case 22                                            '売上値引終了
                    lbl売上値引終了.Visible = False
                    txt売上値引終了.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl売上値引終了.Visible = True
                            txt売上値引終了.Visible = True

                            lbl売上値引終了.Text = mudt項目Data(i).mstrName
                            lbl売上値引終了.Top = mudt項目Data(i).mintLine
                            txt売上値引終了.Top = mudt項目Data(i).mintLine

                            lbl売上値引終了.Left = mudt項目Data(i).mintPos1
                            txt売上値引終了.Left = mudt項目Data(i).mintPos2
                            txt売上値引終了.TabIndex = mudt項目Data(i).mintIndex
                            txt売上値引終了.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 8, matching the start field.
                            txt売上値引終了.MaxLength = 8
                            txt売上値引終了.NnsMaxByte = 8
                            mbln有効(i) = True
                        End If
                    End If

                ' The discount-target-1 row on index 23 has a one-character field and a comment
                ' label.
                Case 23                                         '値引対象１
                    lbl値引対象１.Visible = False
                    txt値引対象１.Visible = False
                    lbl値引対象１コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl値引対象１.Visible = True
                            txt値引対象１.Visible = True
                            lbl値引対象１コメント.Visible = True

                            lbl値引対象１.Text = mudt項目Data(i).mstrName
                            lbl値引対象１.Top = mudt項目Data(i).mintLine
                            txt値引対象１.Top = mudt項目Data(i).mintLine
                            lbl値引対象１コメント.Top = mudt項目Data(i).mintLine

                            lbl値引対象１.Left = mudt項目Data(i).mintPos1
                            txt値引対象１.Left = mudt項目Data(i).mintPos2
                            lbl値引対象１コメント.Left = mudt項目Data(i).mintPos3
                            txt値引対象１.TabIndex = mudt項目Data(i).mintIndex
                            txt値引対象１.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt値引対象１.MaxLength = 1
                            txt値引対象１.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The discount-target-2 row on index 24 has the same one-character shape as target
                ' 1.
                Case 24                                          '値引対象２
                    lbl値引対象２.Visible = False
                    txt値引対象２.Visible = False
                    lbl値引対象２コメント.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl値引対象２.Visible = True
                            txt値引対象２.Visible = True
                            lbl値引対象２コメント.Visible = True

                            lbl値引対象２.Text = mudt項目Data(i).mstrName
                            lbl値引対象２.Top = mudt項目Data(i).mintLine
                            txt値引対象２.Top = mudt項目Data(i).mintLine
                            lbl値引対象２コメント.Top = mudt項目Data(i).mintLine

                            lbl値引対象２.Left = mudt項目Data(i).mintPos1
                            txt値引対象２.Left = mudt項目Data(i).mintPos2
                            lbl値引対象２コメント.Left = mudt項目Data(i).mintPos3
                            txt値引対象２.TabIndex = mudt項目Data(i).mintIndex
                            txt値引対象２.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 1.
                            txt値引対象２.MaxLength = 1
                            txt値引対象２.NnsMaxByte = 1
                            mbln有効(i) = True
                        End If
                    End If

                ' The zone row on index 25 has only a label and a box.
                Case 25                                          'ゾーン
                    lblゾーン.Visible = False
                    txtゾーン.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lblゾーン.Visible = True
                            txtゾーン.Visible = True

                            lblゾーン.Text = mudt項目Data(i).mstrName
                            lblゾーン.Top = mudt項目Data(i).mintLine
                            txtゾーン.Top = mudt項目Data(i).mintLine

                            lblゾーン.Left = mudt項目Data(i).mintPos1
                            txtゾーン.Left = mudt項目Data(i).mintPos2
                            txtゾーン.TabIndex = mudt項目Data(i).mintIndex
                            txtゾーン.TabStop = mudt項目Data(i).mintTabStop

                            ' The character and byte limits are both 3.
                            txtゾーン.MaxLength = 3
                            txtゾーン.NnsMaxByte = 3
                            mbln有効(i) = True
                        End If
                    End If

                ' Index 28 has no label comment in the source. Its three controls are hidden
                ' before anything else, so they stay hidden whenever the early exit below is
                ' taken.
                Case 28
                    lbl免税区分.Visible = False
                    txt免税区分.Visible = False
                    lbl免税区分名称.Visible = False
                    ' Only gintTaxFree = 1 lets the row continue. Any other value jumps to the
                    ' next index before the flags are cleared, so mbln有効(28) and
                    ' gobjBumon.mbln有効(28) keep whatever values they held before this call.
                    If gintTaxFree <> 1 Then
                        Continue For
                    End If
                    ' Past the gintTaxFree check, index 28 follows the usual pattern: clear both
                    ' flags, then apply the level test.
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl免税区分.Visible = True
                            txt免税区分.Visible = True
                            lbl免税区分名称.Visible = True

                            lbl免税区分.Text = mudt項目Data(i).mstrName
                            lbl免税区分.Top = mudt項目Data(i).mintLine
                            txt免税区分.Top = mudt項目Data(i).mintLine
                            lbl免税区分名称.Top = mudt項目Data(i).mintLine

                            lbl免税区分.Left = mudt項目Data(i).mintPos1
                            txt免税区分.Left = mudt項目Data(i).mintPos2
                            lbl免税区分名称.Left = mudt項目Data(i).mintPos3
                            txt免税区分.TabIndex = mudt項目Data(i).mintIndex
                            txt免税区分.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 6.
                            txt免税区分.MaxLength = 6
                            txt免税区分.NnsMaxByte = 6
                            mbln有効(i) = True
                        End If
                    End If
                ' The second tax-number row on index 33 repeats the index 19 layout with its own
                ' name label.
                Case 33                                             '税番号2
                    lbl税番号２.Visible = False
                    txt税番号２.Visible = False
                    lbl税番号名称２.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl税番号２.Visible = True
                            txt税番号２.Visible = True
                            lbl税番号名称２.Visible = True

                            lbl税番号２.Text = mudt項目Data(i).mstrName
                            lbl税番号２.Top = mudt項目Data(i).mintLine
                            txt税番号２.Top = mudt項目Data(i).mintLine
                            lbl税番号名称２.Top = mudt項目Data(i).mintLine

                            lbl税番号２.Left = mudt項目Data(i).mintPos1
                            txt税番号２.Left = mudt項目Data(i).mintPos2
                            lbl税番号名称２.Left = mudt項目Data(i).mintPos3
                            txt税番号２.TabIndex = mudt項目Data(i).mintIndex
                            txt税番号２.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 2.
                            txt税番号２.MaxLength = 2
                            txt税番号２.NnsMaxByte = 2
                            mbln有効(i) = True
                        End If
                    End If

                ' The third tax-number row on index 34 is the last index with a Case. Any index
                ' above it gets only its memo copy.
                Case 34                                             '税番号3
                    lbl税番号３.Visible = False
                    txt税番号３.Visible = False
                    lbl税番号名称３.Visible = False
                    gobjBumon.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl税番号３.Visible = True
                            txt税番号３.Visible = True
                            lbl税番号名称３.Visible = True

                            lbl税番号３.Text = mudt項目Data(i).mstrName
                            lbl税番号３.Top = mudt項目Data(i).mintLine
                            txt税番号３.Top = mudt項目Data(i).mintLine
                            lbl税番号名称３.Top = mudt項目Data(i).mintLine

                            lbl税番号３.Left = mudt項目Data(i).mintPos1
                            txt税番号３.Left = mudt項目Data(i).mintPos2
                            lbl税番号名称３.Left = mudt項目Data(i).mintPos3
                            txt税番号３.TabIndex = mudt項目Data(i).mintIndex
                            txt税番号３.TabStop = mudt項目Data(i).mintTabStop

                            ' Both limits are 2, the same as the other two tax-number fields.
                            txt税番号３.MaxLength = 2
                            txt税番号３.NnsMaxByte = 2
                            mbln有効(i) = True
                        End If
                    End If

            End Select

        Next

        ' This hands the form's flag array to gobjBumon after all rows are processed. Because
        ' Visual Basic assigns arrays by reference, both names then share one array. The per-index
        ' False writes made on gobjBumon above went to the array it held before this line.
        gobjBumon.mbln有効 = mbln有効

    End Sub
End Class
