' Handles editing and display for the dgvTAG grid and marks rows as printed. The TextEditCtrl key
' and text filters keep columns other than MEMO1 and MEMO2 numeric-only and never empty.
' CellEndEdit detaches those filters when an edit ends. Other grid handlers switch the IME, show a
' status message for column 0, column 9 or other columns, commit the column 9 check box at once
' (with a separate path under Mono) and keep the selected-row count label current.
' fncUpdateComplete passes every row flagged in Complete to gobjTag, and fncCheckComplete reports
' whether any row is flagged.
Option Explicit On

Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backspace, digits 0 to 9 and Enter pass through, and setting Handled drops any other key, so
    ''' "-" or "." can never be typed. MEMO1 and MEMO2 accept any key.
    ''' </summary>
    Private Sub TextEditCtrl_KeyPress(sender As Object, e As KeyPressEventArgs)
        If (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1") Or (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2") Then
        Else
            Select Case e.KeyChar
                Case ChrW(Keys.Back), "0"c To "9"c, ChrW(Keys.Enter)
                Case Else
                    '半角数字以外の時はｷｬﾝｾﾙ
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A numeric cell never stays blank: clearing "5" turns the text into a selected "0", so typing
    ''' "3" next gives "3" rather than "03". Setting Text raises TextChanged again, but the text is
    ''' then "0", so it does not recurse further.
    ''' </summary>
    Private Sub TextEditCtrl_TextChanged(sender As Object, e As EventArgs)
        If (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1") Or (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2") Then
        Else
            If TextEditCtrl.Text = "" Then
                TextEditCtrl.Text = "0"
                TextEditCtrl.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removing both filters once an edit ends means they act only while an edit is open.
    ''' </summary>
    Private Sub dgvTAG_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTAG.CellEndEdit
        RemoveHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        RemoveHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged
    End Sub


    ''' <summary>
    ''' The IME choice comes from the current cell's column name, while the message comes from
    ''' e.ColumnIndex.
    ''' </summary>
    Private Sub dgvTAG_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvTAG.CellBeginEdit
        Dim intCol As Integer = e.ColumnIndex
        Dim intRow As Integer = e.RowIndex
        ' ﾍｯﾀﾞｰｾﾙ除外
        If intRow < 0 Then
            Exit Sub
        End If

        ' 入力ｸﾞﾘｯﾄﾞ｢名称１」「名称２」
        If (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO1") Or (dgvTAG.CurrentCell.OwningColumn.Name = "MEMO2") Then
            dgvTAG.ImeMode = ImeMode.Hiragana
        Else
            dgvTAG.ImeMode = ImeMode.Off
        End If

        ' Columns 0 and 9 are addressed by position here, in CellMouseClick, in
        ' CurrentCellDirtyStateChanged and in CellContentClick. Reordering the grid columns means changing all four.
        Select Case intCol
            Case 0
                lblMessage.Text = "発行枚数を確認、入力して下さい"
            Case 9
                lblMessage.Text = "強制的に印刷完了とします。（次回から抽出されません）"
        End Select
        ' Refresh repaints the label at once instead of waiting for the next paint cycle.
        lblMessage.Refresh()

    End Sub

    ''' <summary>
    ''' A click in column 0 or 9 leaves the message that CellBeginEdit set, and a click anywhere
    ''' else shows the row-selection hint.
    ''' </summary>
    Private Sub dgvTAG_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTAG.CellMouseClick
        If Not e.ColumnIndex.Equals(0) And Not e.ColumnIndex.Equals(9) Then
            lblMessage.Text = "　発行するデータを マウスで選択します。 （ドラッグ 又は ctrl ＋ クリック で個別選択）"
            lblMessage.Refresh()
        End If
    End Sub

    ' チェックボックスセル
    Private Sub dgvTAG_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgvTAG.CurrentCellDirtyStateChanged
        ' Committing as soon as the check box turns dirty makes the click take effect at once
        ' rather than when the cell loses focus.
        If dgvTAG.CurrentCellAddress.X = 9 Then
            If dgvTAG.IsCurrentCellDirty = True Then
                'Trueならコミットする'
                dgvTAG.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

    ' Under Mono a check box click raises no CurrentCellDirtyStateChanged, so its content click commits.
    ' Mono's box also knows Boolean values only (its formatted value stays the query's 0 / 1): it draws no
    ' tick for 1 and a click makes any value True. There the click commits the opposite of the mark, and
    ' CellPainting draws the mark.
    Private Sub dgvTAG_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTAG.CellContentClick
        If e.ColumnIndex = 9 Then
            Dim cell As DataGridViewCell = dgvTAG.Rows(e.RowIndex).Cells(9)
            ' A non-Boolean formatted value means the 0 / 1 case. A stored 1 is written as False
            ' and a 0 as True, and EndEdit then commits that value.
            If TypeOf cell.FormattedValue IsNot Boolean Then
                CType(cell, IDataGridViewEditingCell).EditingCellFormattedValue = Not CBool(cell.Value)
                dgvTAG.EndEdit()
            Else
                dgvTAG.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

    Private Sub dgvTAG_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgvTAG.CellPainting
        ' Row index -1 is the header, so it keeps default painting.
        If e.ColumnIndex = 9 AndAlso e.RowIndex >= 0 AndAlso TypeOf e.FormattedValue IsNot Boolean Then
            ' Everything except the content foreground is painted first, so background, border and
            ' selection look as usual.
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            ' The 13-pixel box is centred. In a 60 by 22 cell at (100, 40), x = 100 + 47 \ 2 = 123
            ' and y = 40 + 9 \ 2 = 44.
            CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2),
                                          If(CBool(e.Value), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
            ' Handled stops the grid from also drawing its own glyph over this one.
            e.Handled = True
        End If
    End Sub

    Private Sub dgvTAG_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTAG.SelectionChanged
        ' SelectedRows counts whole selected rows only, not single selected cells.
        lbl選択件数.Text = dgvTAG.SelectedRows.Count.ToString '選択された行の数を取得
        lbl選択件数.Refresh()
    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     印刷済にフラッグを立てる </summary>
    ''' -------------------------------------------------------------------------------
    Private Function fncUpdateComplete() As Boolean

        ' The result starts as True, so a grid with no flagged rows reports success. Company,
        ' terminal and program ID are set once for all rows.
        fncUpdateComplete = True
        With gobjTag
            .mintKAISYA = gintIni会社
            .mintTNMTNO = gintIni端末
            .mstrPGMID = gstrPGMID
        End With

        With dgvTAG
            For i As Integer = 0 To .RowCount - 1
                With .Rows(i).Cells
                    ' Complete must hold a value CBool accepts, and each key column below must
                    ' convert with CInt.
                    If CBool(.Item("Complete").Value) Then
                        gobjTag.mintS_DATE = CInt(.Item("S_DATE").Value)
                        gobjTag.mintTENPO = CInt(.Item("TENPO").Value)
                        gobjTag.mintDENPNO = CInt(.Item("DENPNO").Value)
                        gobjTag.mintKUBN = CInt(.Item("KUBN").Value)
                        gobjTag.mintSIIRE = CInt(.Item("SIIRE").Value)
                        gobjTag.mintDENP = CInt(.Item("DENP").Value)
                        gobjTag.mintSEQ = CInt(.Item("SEQ").Value)
                        gobjTag.mintGYO = CInt(.Item("GYO").Value)
                        gobjTag.mintMGYO = CInt(.Item("MGYO").Value)

                        ' The row's MAISUU count goes to fncUpDateHDATE. The first False stops the
                        ' loop and becomes the result, and rows handled before it are not
                        ' revisited.
                        fncUpdateComplete = gobjTag.fncUpDateHDATE(CInt(.Item("MAISUU").Value), False)
                        If Not fncUpdateComplete Then
                            Exit For
                        End If
                    End If
                End With
            Next

        End With

    End Function

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     再発行用にGrid全てを未選択に変更します。 </summary>
    ''' -------------------------------------------------------------------------------
    Private Sub subUnCheckedALL()

        With dgvTAG

            Dim i As Integer

            ' This changes row selection, not any check box. SelectionChanged may fire as rows
            ' change and update the count label.
            For i = 0 To .RowCount - 1
                .Rows(i).Selected = False
            Next

        End With

    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     再発行用にGrid全てを選択に変更します。 </summary>
    ''' -------------------------------------------------------------------------------
    Private Sub subCheckedALL()

        With dgvTAG

            Dim i As Integer

            ' This selects rows only; the Complete column is not touched.
            For i = 0 To .RowCount - 1
                .Rows(i).Selected = True
            Next

        End With

    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     印刷済み確認 </summary>
    ''' -------------------------------------------------------------------------------
    Private Function fncCheckComplete() As Boolean

        With dgvTAG

            ' The loop returns True at the first flagged row, and it returns False for an empty
            ' grid or a grid with no flagged row.
            For i As Integer = 0 To .RowCount - 1
                With .Rows(i).Cells
                    If CBool(.Item("Complete").Value) Then
                        Return True
                    End If
                End With
            Next

        End With

        Return False
    End Function

#Region "フィルタ設定XML関連"

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     端末設定XML項目 </summary>
    ''' -------------------------------------------------------------------------------
    Public Structure XmlData
        ''' <summary>
        ''' Every setting is kept as a string, so callers convert it before using it as a number.
        ''' </summary>
        Public XmlPort As String                ' 通信ポート番号
        Public XmlBaudRate As String            ' ポートレート
        Public XmlTimeOut As String             ' タイムアウト値
    End Structure

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     個人設定XML項目 </summary>
    ''' -------------------------------------------------------------------------------
    Public Structure XmlMyIni
        Public XmlTenpo As String               ' デフォルト店舗
        Public XmlManualPos As String           ' レジ締めレポート手動印字
        Public XmlRegistDisable As String       ' 登録画面不許可メッセージ
        Public XmlPriceKanma As String          ' 価格数字区切文字
        Public XmlCut_Jan As String             ' 商品JAN参照桁数
        Public XmlCut_1Mai As String            ' 商品名１表示桁数範囲選択
        Public XmlSizeALL As String             ' 全サイズ表示区分
        Public XmlKindIni As String             ' 抽出区分条件追加区分
        Public XmlRegistSyohn As String         ' 商品登録区分
        Public XmlMakerName As String           ' 新商品登録Maker名選択肢区分
        Public XmlSiire_Denp As String          ' 返品時仕入先名初期設定区分
    End Structure

#End Region


End Class
