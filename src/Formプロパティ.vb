' Lets the user edit one box record held in s箱: its name, physical name, remarks, type code, two
' flags, and two attribute lists shown in ListV_L (L_細属性) and ListV_R (R_細属性). ShowDialog copies
' the caller's box into s箱 with ICATer.copy_箱, fills the controls, builds both lists with
' set_listAll and opens the form modally. After that, every handler writes its change straight
' into s箱, and any change to the attributes is followed by a set_listAll rebuild. Checked rows in
' either list get a shared index number 1..n, kept gap-free by chg_list and reset_iUix. Lines
' typed into Textメモ become R attributes (Btn反映), and the first line of Txtアイデン becomes an L
' attribute (Btn反映I).
Partial Public Class Formプロパティ


    'プロパティのtype
    Public mode As Integer
    ''' <summary>
    ''' The values are distinct powers of two, but ShowDialog compares mode to them with equality.
    ''' So a combined value matches none of them, and m_ユニークIX and m_項目追加 fall into the default
    ''' focus branch.
    ''' </summary>
    Public Const m_タイプ変更 As Integer = 1
    Public Const m_ユニークIX As Integer = 2
    Public Const m_項目追加 As Integer = 4
    Public Const m_アイデンティファイア As Integer = 8
    Public Const m_新規 As Integer = 16

    '呼出元からの情報

    Public s箱 As New ICATer.S箱


    ''' <summary>
    ''' These hold the last seen logical and physical names. Txt名称_TextChanged keeps the physical
    ''' name in step with the logical one only while the two were equal.
    ''' </summary>
    Dim c論理old, c物理old As String
    Dim nobox As Integer

    '初期設定 呼出

    Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Text still in Textメモ has not been turned into attributes yet, because only Btn反映 does that,
    ''' so closing asks for confirmation first.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If Textメモ.Text <> "" Then
            If MsgBox("編集中のアトリビュートあります" & vbCrLf & "閉じて良いですか？", MsgBoxStyle.YesNo) = vbNo Then

                Exit Sub
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
    ''' <summary>
    ''' A blank Ix cell becomes 0. Any other text is converted to Integer implicitly, so the
    ''' ListView must have at least nAtr rows with a numeric or empty second column.
    ''' </summary>
    Private Sub reset_UIndex(ByVal w細属性() As ICATer.S細属性, ByVal nAtr As Integer, ByVal ListV As ListView)
        Dim i As Integer
        For i = 0 To nAtr - 1
            If ListV.Items.Item(i).SubItems(1).Text = "" Then
                w細属性(i).iUix = 0
            Else
                w細属性(i).iUix = ListV.Items.Item(i).SubItems(1).Text
            End If

        Next

    End Sub

    Private Sub BtnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Textメモ.Text <> "" Then
            If Textメモ.Text <> "" Then
                If MsgBox("編集中のアトリビュートあります" & vbCrLf & "閉じて良いですか？", MsgBoxStyle.YesNo) = vbNo Then

                    Exit Sub
                End If
            End If

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Cancel closes without undoing anything: the handlers have already written their edits into
    ''' s箱, not into the Box passed to ShowDialog.
    ''' </summary>
    Private Sub BtnCANCEL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCANCEL2.Click
        If Textメモ.Text <> "" Then
            If MsgBox("編集中のアトリビュートあります" & vbCrLf & "閉じて良いですか？", MsgBoxStyle.YesNo) = vbNo Then

                Exit Sub
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Overloads Function ShowDialog(ByVal Owner As IWin32Window, _
                             ByVal Box As ICATer.S箱, ByVal imode As Integer, ByVal bck関係 As Boolean, ByVal noboxIN As Integer) As System.Windows.Forms.DialogResult
        ' The box is copied into s箱 before any control is filled, because the TextChanged and
        ' CheckedChanged handlers raised by the assignments below write into s箱.
        ICATer.copy_箱(Box, s箱)
        nobox = noboxIN


        mode = imode
        ' 初期設定
        c論理old = s箱.cBox名
        c物理old = s箱.c表箱名
        Label_ID.Text = ICATer.c_ID
        Txt名称.Text = s箱.cBox名
        ' Automatic mode is on only for a box with no name and no L attributes. In that mode,
        ' typing a name also fills Txtアイデン and Textメモ.
        If s箱.cBox名 = "" And s箱.nL = 0 Then
            Chk自動.Checked = True
        Else
            Chk自動.Checked = False
        End If

        Txt物理.Text = s箱.c表箱名
        Txt備考.Text = s箱.c備考

        ' When bck関係 is True, all seven type radios are hidden, so the type cannot be changed.
        If bck関係 Then
            Radioリソース.Visible = False
            Radioイベント.Visible = False
            Radioターボ.Visible = False
            Radio概念.Visible = False
            Radioラピュタ.Visible = False
            Radio名称.Visible = False
            Radio後で.Visible = False
        Else
            Radioリソース.Visible = True
            Radioイベント.Visible = True
            Radioターボ.Visible = True
            Radio概念.Visible = True
            Radioラピュタ.Visible = True
            Radio名称.Visible = True
            Radio後で.Visible = True


            ' Type codes map to radios as 0, 1, 13, 14, 15, 17 and 16. Setting Checked raises the
            ' matching CheckedChanged handler, which writes the same code back. Any other code
            ' unchecks and disables all seven radios, so the box keeps its type.
            If s箱.iタイプ = 0 Then
                Radioリソース.Checked = True
            ElseIf s箱.iタイプ = 1 Then
                Radioイベント.Checked = True
            ElseIf s箱.iタイプ = 13 Then
                Radioターボ.Checked = True
            ElseIf s箱.iタイプ = 14 Then
                Radio概念.Checked = True
            ElseIf s箱.iタイプ = 15 Then
                Radioラピュタ.Checked = True
            ElseIf s箱.iタイプ = 17 Then
                Radio名称.Checked = True
            ElseIf s箱.iタイプ = 16 Then
                Radio後で.Checked = True
            Else
                Radioリソース.Checked = False
                Radioリソース.Enabled = False
                Radioイベント.Checked = False
                Radioイベント.Enabled = False
                Radioターボ.Checked = False
                Radioターボ.Enabled = False
                Radio概念.Checked = False
                Radio概念.Enabled = False
                Radioラピュタ.Checked = False
                Radioラピュタ.Enabled = False
                Radio後で.Checked = False
                Radio後で.Enabled = False
                Radio名称.Checked = False
                Radio名称.Enabled = False
            End If
        End If
        ' This is cleared after Txt名称 was filled, so text that Txt名称_TextChanged may have put here
        ' does not count as pending input for the close prompts.
        Textメモ.Text = ""
        Txtアイデン.Text = s箱.cBox名
        Btn除外.Visible = False

        Group拡張属性.Visible = False

        ' Chk実装 shows the inverse of b実装区分, and Chk実装_CheckedChanged inverts it back.
        Chk実装.Checked = Not (s箱.b実装区分)
        ChkT中心.Checked = s箱.b中心

        set_listAll()

        BtnOK.Enabled = True
        BtnCANCEL2.Enabled = True
        ' The mode only chooses which field gets the initial focus; m_タイプ変更 and the default case
        ' both choose Textメモ.
        If mode = Formプロパティ.m_タイプ変更 Then
            Me.ActiveControl = Textメモ
        ElseIf mode = Formプロパティ.m_アイデンティファイア Then
            Me.ActiveControl = Txtアイデン
        ElseIf mode = Formプロパティ.m_新規 Then
            Me.ActiveControl = Txt名称
        Else
            Me.ActiveControl = Textメモ
        End If
        Return MyBase.ShowDialog(Owner)
    End Function

    ''' <summary>
    ''' This counts entries among the first nAtr whose iUix is positive, meaning rows that hold an
    ''' index number.
    ''' </summary>
    Private Function iget_idx数krl(ByVal w細属性() As ICATer.S細属性, ByVal nAtr As Integer) As Integer


        Dim i As Integer
        Dim n As Integer = 0
        For i = 0 To nAtr - 1
            If w細属性(i).iUix > 0 Then n = n + 1

        Next
        Return n
    End Function


    ''' <summary>
    ''' Because numbering is kept contiguous across both lists, the total count is also the highest
    ''' number in use. For example, with L holding 1 and 2 and R holding 3, it returns 3, and the
    ''' next checked row gets 4.
    ''' </summary>
    Private Function iget_idx数() As Integer
        Return iget_idx数krl(s箱.L_細属性, s箱.nL) + iget_idx数krl(s箱.R_細属性, s箱.nR)
    End Function


    Private Sub set_listAll()


        Dim idx As Integer = 0

        Dim ixa(,) As Integer


        ' Row 0 records the side (1 for L, 2 for R) and row 1 the row position, keyed by index
        ' number. The second dimension is nL + nR, so an iUix above that total would be out of
        ' range.
        ReDim ixa(2, s箱.nL + s箱.nR)
        ' idx and ixa are passed ByRef so the R pass continues from the counts left by the L pass.
        set_list(s箱.L_細属性, s箱.nL, ListV_L, idx, ixa, 1)
        set_list(s箱.R_細属性, s箱.nR, ListV_R, idx, ixa, 2)

    End Sub


    ''' <summary>
    ''' Clear removes columns as well as rows, so the three columns are added again on every
    ''' rebuild. Row i always matches w細属性(i), which the index-based handlers rely on.
    ''' </summary>
    Private Sub set_list(ByVal w細属性() As ICATer.S細属性, ByVal nAtr As Integer, ByRef ListV As ListView, ByRef idx As Integer, ByRef ixa(,) As Integer, ByVal lr As Integer)



        Dim i As Integer
        With ListV
            .Clear()

            .CheckBoxes = True


            .FullRowSelect = True

            .GridLines = True


            .View = View.Details

            .Columns.Add("名称", 210, HorizontalAlignment.Left)


            .Columns.Add("Ix", 25, HorizontalAlignment.Center)
            .Columns.Add("()", 25, HorizontalAlignment.Center)

            For i = 0 To nAtr - 1

                ' The row text is the attribute name looked up through No属性. The second argument
                ' is an image index equal to the row position.
                .Items.Add(ICATer.S_属性(w細属性(i).No属性).c属性名, i)
                If w細属性(i).iUix > 0 Then
                    ixa(0, w細属性(i).iUix) = lr
                    ixa(1, w細属性(i).iUix) = i

                    idx = idx + 1

                    .Items(i).Checked = True
                    .Items(i).SubItems.Add(CStr(w細属性(i).iUix))


                Else
                    .Items(i).Checked = False
                    .Items(i).SubItems.Add("")

                End If
                ' The third column shows D for extension 33 and C for 34 when i属性区分 is 2, shows R
                ' when i属性区分 is 1, and is blank otherwise.
                If w細属性(i).i属性区分 = 2 Then
                    If w細属性(i).i拡張属性 = 33 Then
                        .Items(i).SubItems.Add("D")
                    ElseIf w細属性(i).i拡張属性 = 34 Then
                        .Items(i).SubItems.Add("C")
                    Else
                        .Items(i).SubItems.Add("")
                    End If
                Else
                    If w細属性(i).i属性区分 = 1 Then
                        .Items(i).SubItems.Add("R")
                    Else
                        .Items(i).SubItems.Add("")
                    End If
                End If

            Next
        End With
    End Sub


    ''' <summary>
    ''' The exclude button and the extension group act only on ListV_R selections, so clicking
    ''' elsewhere hides them.
    ''' </summary>
    Private Sub ListV_L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListV_L.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    ''' <summary>
    ''' nrt receives the index number chg_list removed, but it is discarded here.
    ''' </summary>
    Private Sub ListV_L_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListV_L.ItemCheck
        Dim nrt As Integer
        chg_list(ListV_L, s箱.L_細属性, nrt, e)
    End Sub
    Private Sub ListV_R_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListV_R.ItemCheck
        Dim nrt As Integer
        chg_list(ListV_R, s箱.R_細属性, nrt, e)
    End Sub
    ''' <summary>
    ''' The radios below act on Click, not CheckedChanged, so setting Checked here only shows the
    ''' selected row's extension value: 32 shows 一般, 33 shows 計算, and anything else shows 重複.
    ''' </summary>
    Private Sub ListV_R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListV_R.Click

        For Each Item As ListViewItem In ListV_R.SelectedItems

            If s箱.R_細属性(Item.Index).i拡張属性 = 32 Then
                Radio一般項目.Checked = True
            ElseIf s箱.R_細属性(Item.Index).i拡張属性 = 33 Then
                Radio計算項目.Checked = True
            Else
                Radio重複項目.Checked = True
            End If

        Next

        Btn除外.Visible = True
        Group拡張属性.Visible = True
    End Sub

    ''' <summary>
    ''' This runs before the check state changes. Checking a row with no number appends the next
    ''' number. Unchecking the holder of the highest number just clears it. Any other case removes
    ''' that row's number from both lists and closes the gap.
    ''' </summary>
    Private Sub chg_list(ByRef ListV As ListView, ByRef w細属性() As ICATer.S細属性, ByRef nrt As Integer, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        nrt = 0


        Dim msg_txt As String
        If e.CurrentValue = CheckState.Unchecked And e.NewValue = CheckState.Checked Then

            If w細属性(e.Index).iUix = 0 Then

                ' The new check is not counted yet, so with 2 rows numbered this gives 3.
                Dim ix As Integer = iget_idx数() + 1

                ListV.Items(e.Index).SubItems(1).Text = ix
                w細属性(e.Index).iUix = ix
                BtnOK.Enabled = True
            End If
        Else

            msg_txt = ListV.Items(e.Index).SubItems(1).Text

            ' The highest number can be dropped alone because no larger numbers exist that would
            ' need shifting down.
            If e.CurrentValue = CheckState.Checked And e.NewValue = CheckState.Unchecked And msg_txt = iget_idx数() Then
                ListV.Items(e.Index).SubItems(1).Text = ""
                w細属性(e.Index).iUix = 0

                BtnOK.Enabled = True
            Else


                ' The number is taken from the Ix cell. Both lists are renumbered because the
                ' numbering spans L and R together.
                nrt = CInt(msg_txt)
                If nrt > 0 Then

                    reset_iUix(ListV_R, s箱.R_細属性, nrt, ListV_R.Items.Count)
                    reset_iUix(ListV_L, s箱.L_細属性, nrt, ListV_L.Items.Count)
                End If


            End If
        End If


    End Sub

    ''' <summary>
    ''' For each row, a number equal to ix is cleared and any number above ix drops by one. For
    ''' example, with ix 2, the values 1, 3, 2 become 1, 2, 0. The loop uses the ListView's row
    ''' count, not n.
    ''' </summary>
    Private Sub reset_iUix(ByRef ListV As ListView, ByRef w細属性() As ICATer.S細属性, ByRef ix As Integer, ByVal n As Integer)
        Dim i As Integer


        For i = 0 To ListV.Items.Count - 1

            If w細属性(i).iUix > ix Then

                ' The Ix text is decremented through an implicit numeric conversion, and iUix is
                ' then read back from the new text so the field and the cell agree.
                ListV.Items(i).SubItems(1).Text = ListV.Items(i).SubItems(1).Text - 1
                w細属性(i).iUix = CInt(ListV.Items(i).SubItems(1).Text)

            ElseIf w細属性(i).iUix = ix Then
                ListV.Items(i).SubItems(1).Text = ""
                w細属性(i).iUix = 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' This adds Ctrl+A select-all to the text box.
    ''' </summary>
    Private Sub Textメモ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Textメモ.KeyDown
        If e.KeyCode = Windows.Forms.Keys.A AndAlso e.Control Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
        End If
    End Sub

    Private Sub Textメモ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textメモ.TextChanged

        ' Btn反映 is shown only while Textメモ has text.
        Btn_Visible(Textメモ.Text, Btn反映)
        ' Tabs become CRLF so tab-separated pasted values split into one attribute per value in
        ' iget_文字.
        Textメモ.Text = Textメモ.Text.Replace(vbTab, vbCrLf)

    End Sub

    Private Sub Txt名称_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt名称.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Txt名称_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt名称.GotFocus
        ' Enter presses OK only while Txt名称 or Txt物理 has focus, and LostFocus removes it again.
        Me.AcceptButton = BtnOK
    End Sub
    Private Sub Txt名称_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt名称.LostFocus
        Me.AcceptButton = Nothing
    End Sub


    Private Sub Txt名称_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt名称.TextChanged
        ' An empty name is not written to cBox名, so the box keeps its last non-empty name.
        If Txt名称.Text <> "" Then

            s箱.cBox名 = Txt名称.Text
            BtnOK.Enabled = True

            If Chk自動.Checked = True Then
                Txtアイデン.Text = Txt名称.Text
                Textメモ.Text = Txt名称.Text & "名称"
            End If
        End If
        ' While the physical name still equals the previous logical name, it follows the new one.
        ' For example, with both at "A", typing "AB" sets Txt物理 to "AB". After the user edits
        ' Txt物理 to something different, the mirroring stops.
        If c論理old = c物理old Then
            Txt物理.Text = Txt名称.Text
            c物理old = Txt名称.Text

        End If
        c論理old = Txt名称.Text

    End Sub

    Private Sub Txt物理_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt物理.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub


    Private Sub Txt物理_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt物理.GotFocus
        Me.AcceptButton = BtnOK
    End Sub
    Private Sub Txt物理_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt物理.LostFocus
        Me.AcceptButton = Nothing
    End Sub

    Private Sub Txt物理_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt物理.TextChanged
        ' Every physical-name edit, including the mirrored one above, updates s箱 and becomes the
        ' new comparison value.
        s箱.c表箱名 = Txt物理.Text
        c物理old = Txt物理.Text
        BtnOK.Enabled = True
    End Sub

    Private Sub Btn反映_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn反映.Click


        Dim ca() As String
        Dim nctemp As Integer
        Dim wix As Integer
        Dim ix As Integer
        With s箱
            ' iget_文字 leaves ca unset for empty text, so the count guard below must come before
            ' any use of ca.
            nctemp = iget_文字(Textメモ.Text, ca)


            If nctemp > 0 Then

                For wix = 0 To nctemp - 1
                    ' Empty pieces from blank lines are skipped. Each remaining line is appended
                    ' to the R list with 2 and 32, where 32 is the value shown as 一般 by
                    ' ListV_R_Click.
                    If ca(wix) <> "" Then
                        ICATer.create_属性(.nR, .R_細属性, ca(wix), 2, 32, 0, False, ix, .iタイプ, False)
                        BtnOK.Enabled = True


                    End If
                Next
            End If
        End With

        ' Clearing the text also hides Btn反映 through Textメモ_TextChanged and removes the
        ' pending-text prompt on close.
        Textメモ.Clear()
        Btn反映.Visible = False
        Btn除外.Visible = False


        Group拡張属性.Visible = False

        set_listAll()

    End Sub

    ''' <summary>
    ''' Splits cdt on CRLF or LF, whichever comes first, and returns the number of pieces. "A" &amp;
    ''' vbCrLf &amp; "B" gives "A", "B" (2). A trailing line end adds no empty piece. Empty input returns 0 and leaves ca unset.
    ''' </summary>
    Private Function iget_文字(ByVal cdt As String, ByRef ca() As String) As Integer
        Dim spstat As Integer
        Dim n As Integer = 0
        Dim spa, cl As Integer

        cl = Len(cdt)

        Do While cl > 0
            ' The array grows by one slot per piece and keeps the earlier pieces.
            ReDim Preserve ca(n)

            spa = InStr(cdt, vbCrLf)
            spstat = InStr(cdt, vbLf)
            ' When a lone LF comes before the first CRLF, or there is no CRLF, the cut is at the
            ' LF and spstat is 0. Otherwise the cut is at the CRLF and spstat 1 skips its extra
            ' character.
            If (spa > spstat Or spa = 0) And spstat > 0 Then
                spa = spstat
                spstat = 0
            Else
                spstat = 1
            End If
            If spa > 0 Then

                ca(n) = cdt.Substring(0, spa - 1)
                ' InStr is 1-based, so the piece ends before position spa. For "A" & vbCrLf & "B",
                ' spa is 2, the piece is "A", and the rest starts at index 3, giving "B".
                cdt = cdt.Substring(spa + spstat)
                ' cl follows the remaining length. A line end at the very end brings it to 0, so
                ' no empty piece is produced.
                cl = cl - spa - spstat
            Else
                ca(n) = cdt
                cl = 0

            End If
            n = n + 1
        Loop
        Return n
    End Function

    Private Sub Txtアイデン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtアイデン.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Txtアイデン_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtアイデン.KeyDown
        If e.KeyCode = Windows.Forms.Keys.A AndAlso e.Control Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
        End If
    End Sub


    Private Sub Txtアイデン_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtアイデン.TextChanged
        ' Btn反映I is shown only while Txtアイデン has text.
        Btn_Visible(Txtアイデン.Text, Btn反映I)

    End Sub
    Private Sub Btn_Visible(ByVal cdt As String, ByVal Btn As Button)
        If cdt = "" Then
            Btn.Visible = False
        Else
            Btn.Visible = True
        End If
    End Sub

    Private Sub Btn反映I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn反映I.Click
        Dim ca() As String
        Dim nctemp As Integer
        Dim wix As Integer


        With s箱
            ' Only the first line is used. It is appended to the L list with 0 and True, where
            ' Btn反映 passes 2 and False.
            nctemp = iget_文字(Txtアイデン.Text, ca)

            If nctemp > 0 Then


                ICATer.create_属性(.nL, .L_細属性, ca(0), 0, 32, 0, True, wix, .iタイプ, False)
                BtnOK.Enabled = True

            End If

        End With

        Txtアイデン.Clear()
        Btn反映I.Visible = False


        set_listAll()

        Btn除外.Visible = False

        Group拡張属性.Visible = False

    End Sub

    Private Sub Chk実装_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk実装.CheckedChanged
        If Chk実装.Checked = True Then
            s箱.b実装区分 = False
        Else
            s箱.b実装区分 = True
        End If
        BtnOK.Enabled = True
    End Sub


    ''' <summary>
    ''' Unlike Chk実装, this flag is stored with the same sense as the checkbox.
    ''' </summary>
    Private Sub ChkT中心_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkT中心.CheckedChanged
        s箱.b中心 = ChkT中心.Checked
        BtnOK.Enabled = True
    End Sub


    ''' <summary>
    ''' A code is written only when its radio becomes checked. The CheckedChanged raised for the
    ''' radio being unchecked still enables OK. The handlers below follow the same pattern.
    ''' </summary>
    Private Sub Radioリソース_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioリソース.CheckedChanged
        If Radioリソース.Checked = True Then
            s箱.iタイプ = 0
        End If
        BtnOK.Enabled = True
    End Sub
    Private Sub Radioイベント_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioイベント.CheckedChanged
        If Radioイベント.Checked = True Then
            s箱.iタイプ = 1
        End If
        BtnOK.Enabled = True
    End Sub

    Private Sub Radio名称_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio名称.CheckedChanged
        If Radio名称.Checked = True Then
            s箱.iタイプ = 17
        End If
        BtnOK.Enabled = True
    End Sub
    Private Sub Radioターボ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioターボ.CheckedChanged
        If Radioターボ.Checked = True Then
            s箱.iタイプ = 13
        End If
        BtnOK.Enabled = True
    End Sub
    Private Sub Radioラピュタ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioラピュタ.CheckedChanged
        If Radioラピュタ.Checked = True Then
            s箱.iタイプ = 15
        End If
        BtnOK.Enabled = True
    End Sub
    Private Sub Radio後で_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio後で.CheckedChanged
        If Radio後で.Checked = True Then
            s箱.iタイプ = 16
        End If
        BtnOK.Enabled = True
    End Sub
    Private Sub Radio概念_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio概念.CheckedChanged
        If Radio概念.Checked = True Then
            s箱.iタイプ = 14
        End If
        BtnOK.Enabled = True


    End Sub
    Private Sub Btn除外_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn除外.Click
        With s箱
            For Each Item As ListViewItem In ListV_R.SelectedItems
                ' The name of the removed attribute is put into Textメモ, so it can be applied again
                ' with Btn反映; this also makes the close buttons ask for confirmation.
                Textメモ.Text = ICATer.S_属性(.R_細属性(Item.Index).No属性).c属性名
                ' The attribute is removed from R_細属性 through ICATer.delete_細属性, and the list is
                ' rebuilt so row positions match the array again.
                ICATer.delete_細属性(.R_細属性, .nR, Item.Index, s箱)
                set_listAll()
            Next
        End With


        Btn除外.Visible = False

        Group拡張属性.Visible = False


    End Sub

    Private Sub But開始終了日_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But開始終了日.Click
        Dim ix As Integer
        With s箱

            ' Each format is set on element .nR - 1, read after the create_属性 call so it reflects
            ' any count change the call made to nR.
            ICATer.create_属性(.nR, .R_細属性, ICATer.c_開日, 2, 32, 0, False, ix, .iタイプ, True)
            .R_細属性(.nR - 1).cデータ形式 = ICATer.cDD_形式(3)
            ICATer.create_属性(.nR, .R_細属性, ICATer.c_終日, 2, 32, 0, False, ix, .iタイプ, True)
            .R_細属性(.nR - 1).cデータ形式 = ICATer.cDD_形式(3)
        End With
        set_listAll()

        Btn除外.Visible = False

        Group拡張属性.Visible = False
    End Sub

    ''' <summary>
    ''' The chosen extension value is written to each selected R row. The rebuild then shows D for
    ''' 33 or C for 34 in the third column, but only where i属性区分 is 2.
    ''' </summary>
    Private Sub Radio一般項目_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio一般項目.Click
        If Radio一般項目.Checked = True Then
            For Each Item As ListViewItem In ListV_R.SelectedItems
                s箱.R_細属性(Item.Index).i拡張属性 = 32


                BtnOK.Enabled = True


                set_listAll()

                Btn除外.Visible = False

                Group拡張属性.Visible = False

            Next
        End If
    End Sub

    Private Sub Radio計算項目_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio計算項目.Click
        If Radio計算項目.Checked = True Then
            For Each Item As ListViewItem In ListV_R.SelectedItems
                s箱.R_細属性(Item.Index).i拡張属性 = 33


                BtnOK.Enabled = True


                set_listAll()

                Btn除外.Visible = False

                Group拡張属性.Visible = False

            Next
        End If

    End Sub

    Private Sub Radio重複項目_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio重複項目.Click
        If Radio重複項目.Checked = True Then
            For Each Item As ListViewItem In ListV_R.SelectedItems
                s箱.R_細属性(Item.Index).i拡張属性 = 34


                BtnOK.Enabled = True


                set_listAll()

                Btn除外.Visible = False

                Group拡張属性.Visible = False

            Next
        End If
    End Sub

    ''' <summary>
    ''' The controls below hide the exclude button and extension group when clicked, as the
    ''' list-selection context no longer applies.
    ''' </summary>
    Private Sub ChkT中心_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkT中心.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Chk実装_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk実装.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radioイベント_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioイベント.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radioターボ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioターボ.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radioラピュタ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioラピュタ.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radioリソース_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioリソース.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radio概念_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio概念.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radio後で_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio後で.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Radio名称_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio名称.Click
        Btn除外.Visible = False
        Group拡張属性.Visible = False
    End Sub

    Private Sub Txt備考_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt備考.KeyDown
        If e.KeyCode = Windows.Forms.Keys.A AndAlso e.Control Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
        End If
    End Sub

    Private Sub Txt備考_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt備考.TextChanged
        ' Remarks are stored as typed, but unlike the other edits this does not touch BtnOK.
        s箱.c備考 = Txt備考.Text
    End Sub
End Class
