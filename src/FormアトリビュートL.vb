''' <summary>
''' A dialog that edits one attribute detail record together with the shared attribute entry in
''' ICATer.S_属性 that its No属性 points to. ShowDialog has to be called with the record. It fills w細属性
''' from that record and loads the name, remarks, size, decimals and domain from S_属性. It then fills
''' the controls and disables OK, so that loading does not count as an edit. The edit handlers write
''' each control back into w細属性 or a public field, enable OK and make it the Enter button, and size
''' and decimals also go straight into S_属性. The domain combo sets the data format through ICATer's
''' domain tables, and b同物理 keeps the physical name following the logical name while the two are
''' equal.
''' </summary>
Public Class FormアトリビュートL
    ' T_F.i_AttrListに対応する
    '同一アトリビュートの最初の物
    Public w細属性 As ICATer.S細属性

    ''' <summary>
    ''' Attribute-level values read from ICATer.S_属性(No属性) in ShowDialog and kept up to date by the
    ''' handlers. c属性名 and c備考 live only in these fields, while iサイズ and i少数桁 are also written into
    ''' S_属性 on every change.
    ''' </summary>
    Public c属性名 As String
    Public c備考 As String
    ''' <summary>
    ''' Zero means the attribute has no domain id, so ShowDialog picks the combo entry by data
    ''' format instead of by id.
    ''' </summary>
    Public idドメイン As Integer
    Public iサイズ As Integer
    Public i少数桁 As Integer

    Dim bCHG As Boolean
    ''' <summary>
    ''' True while the logical and physical names are equal; while set, typing a logical name also
    ''' rewrites the physical name.
    ''' </summary>
    Dim b同物理 As Boolean

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCANCEL.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Overloads sits beside Form.ShowDialog and loads all state before the modal loop starts.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal i細属性 As ICATer.S細属性) As DialogResult

        Me.ActiveControl = Me.Txt名称

        ' Edits go to the working copy w細属性, filled from i細属性 by ICATer.Copy_細属性.
        ICATer.Copy_細属性(i細属性, w細属性)

        ' フォームに表示
        c属性名 = ICATer.S_属性(i細属性.No属性).c属性名
        c備考 = ICATer.S_属性(i細属性.No属性).c備考
        iサイズ = ICATer.S_属性(i細属性.No属性).iサイズ
        i少数桁 = ICATer.S_属性(i細属性.No属性).i少数桁
        ' Setting Txt名称 fires its TextChanged handler, and a b同物理 left over from an earlier
        ' showing would copy the logical name over the physical one, so it is cleared first.
        b同物理 = False
        Txt名称.Text = c属性名
        Txt物理.Text = w細属性.c物理名称

        ' Txt物理's handler also sets this flag, but TextChanged fires only when the text really
        ' changes, for example not when the form is shown again with the same name, so the flag is
        ' set here directly.
        If Txt名称.Text = Txt物理.Text Then
            b同物理 = True
        Else
            b同物理 = False
        End If

        Txtサイズ.Text = iサイズ
        Txt少数.Text = i少数桁
        Txt前提.Text = w細属性.c前提
        Txtロック.Text = w細属性.cロック
        Txt計算式.Text = w細属性.c計算式
        Txt備考.Text = c備考


        ' The extension-kind group applies only when i属性区分 is 2. The values 32, 33 and 34 map to
        ' the three radios, and any other value leaves none checked.
        If w細属性.i属性区分 = 2 Then
            GroupBox1.Visible = True
            If w細属性.i拡張属性 = 32 Then
                Radio一般.Checked = True
            ElseIf w細属性.i拡張属性 = 33 Then
                Radio導出.Checked = True
            ElseIf w細属性.i拡張属性 = 34 Then
                Radio複写.Checked = True
            End If
        Else
            GroupBox1.Visible = False
        End If
        ' bNotNull False checks RadioNotNull; the radio handlers use the same inverted mapping, so
        ' both places must change together.
        If w細属性.bNotNull = False Then
            RadioNotNull.Checked = True
        Else
            RadioNull.Checked = True
        End If
        Dim i As Integer
        Comboサド.Items.Clear()
        For i = 0 To UBound(ICATer.cDD_Sドメイン記号)
            Comboサド.Items.Add(ICATer.cDD_Sドメイン記号(i))
        Next i
        idドメイン = ICATer.S_属性(i細属性.No属性).idドメイン
        ' For example, idドメイン 0 with some data format selects the entry that iget_ドメイン形式ix finds
        ' for that format. Assigning Text selects the matching item, which runs
        ' Comboサド_SelectedIndexChanged and so replaces idドメイン and cデータ形式 from the domain table.
        If idドメイン = 0 Then
            Comboサド.Text = ICATer.cDD_Sドメイン記号(ICATer.iget_ドメイン形式ix(w細属性.cデータ形式))
        Else
            Comboサド.Text = ICATer.cDD_Sドメイン記号(ICATer.iget_ドメインidix(idドメイン))
        End If
        Me.Text形式.Text = w細属性.cデータ形式
        ' Setting the controls above fired their change handlers, which enabled OK. This resets
        ' that state, so Enter cancels until the user really edits something.
        BtnOK.Enabled = False
        AcceptButton = BtnCANCEL

        bCHG = True
        ' Me.ShowDialogメソッドを実行する
        ShowDialog = MyBase.ShowDialog(Owner)

    End Function


    Private Sub Txt名称_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt名称.TextChanged
        c属性名 = Txt名称.Text
        ' With names "顧客"/"顧客", typing "顧客名" sets Txt物理 too. Its handler then stores c物理名称 and
        ' keeps b同物理 True.
        If b同物理 = True Then
            Txt物理.Text = Txt名称.Text
        End If
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Txt物理_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt物理.TextChanged
        w細属性.c物理名称 = Txt物理.Text
        ' Once the names differ they stay decoupled until the user makes them equal again.
        If Txt名称.Text = Txt物理.Text Then
            b同物理 = True
        Else
            b同物理 = False
        End If
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Comboサド_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comboサド.SelectedIndexChanged

        Label少数.Visible = False
        Txt少数.Visible = False

        ' Indexes 0, 1, 2 and 4 show size only, and 5 shows size and decimals. Index 3 and
        ' anything above 5 hide both, and decimals are hidden first for every case.
        Select Case Comboサド.SelectedIndex
            Case 0, 1, 2, 4
                Labelサイズ.Visible = True
                Txtサイズ.Visible = True
            Case 5
                Labelサイズ.Visible = True
                Label少数.Visible = True
                Txtサイズ.Visible = True
                Txt少数.Visible = True
            Case Else
                Labelサイズ.Visible = False
                Txtサイズ.Visible = False
        End Select

        ' iDD_Sドメイン記号 row 0 gives the domain id and row 1 an index into cDD_形式. For SelectedIndex
        ' 5, cデータ形式 becomes cDD_形式(iDD_Sドメイン記号(1, 5)).
        idドメイン = ICATer.iDD_Sドメイン記号(0, Comboサド.SelectedIndex)
        w細属性.cデータ形式 = ICATer.cDD_形式(ICATer.iDD_Sドメイン記号(1, Comboサド.SelectedIndex))
        Me.Text形式.Text = w細属性.cデータ形式
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    ''' <summary>
    ''' Ctrl+A selects all the text; Txtロック, Txt計算式 and Txt備考 use the same handler.
    ''' </summary>
    Private Sub Txt前提_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt前提.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()

        End If
    End Sub

    Private Sub Txt前提_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt前提.TextChanged
        w細属性.c前提 = Txt前提.Text
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Txtロック_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtロック.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    Private Sub Txtロック_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtロック.TextChanged
        w細属性.cロック = Txtロック.Text
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Txt計算式_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt計算式.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    Private Sub Txt計算式_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt計算式.TextChanged
        w細属性.c計算式 = Txt計算式.Text
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Txt備考_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt備考.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()

        End If

    End Sub

    Private Sub Txt備考_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt備考.TextChanged
        c備考 = Txt備考.Text
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Radio一般_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio一般.CheckedChanged
        w細属性.i拡張属性 = 32
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Radio導出_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio導出.CheckedChanged
        w細属性.i拡張属性 = 33
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Radio複写_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio複写.CheckedChanged
        ' CheckedChanged also fires when this radio is cleared, so the guard writes 34 only when
        ' it becomes checked.
        If Radio複写.Checked = True Then
            w細属性.i拡張属性 = 34
            BtnOK.Enabled = True
            AcceptButton = BtnOK
        End If

    End Sub


    ''' <summary>
    ''' Each of the two null radios acts only when it becomes checked, so the one being cleared does
    ''' not overwrite bNotNull.
    ''' </summary>
    Private Sub RadioNotNull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNotNull.CheckedChanged
        If RadioNotNull.Checked = True Then
            w細属性.bNotNull = False
            BtnOK.Enabled = True
            AcceptButton = BtnOK
        End If
    End Sub

    Private Sub RadioNull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNull.CheckedChanged
        If RadioNull.Checked = True Then
            w細属性.bNotNull = True
            BtnOK.Enabled = True
            AcceptButton = BtnOK
        End If
    End Sub

    Private Sub Txtサイズ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtサイズ.TextChanged
        ' Empty or non-numeric text, for example "12a", stores 0. The value goes directly into
        ' S_属性, so the caller puts the master back when the dialog is cancelled.
        If Integer.TryParse(Txtサイズ.Text, iサイズ) Then
        Else
            iサイズ = 0
        End If
        ICATer.S_属性(w細属性.No属性).iサイズ = iサイズ
        BtnOK.Enabled = True
        AcceptButton = BtnOK
    End Sub

    Private Sub Txt少数_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt少数.TextChanged
        ' Like size, empty or non-numeric text stores 0, and the value is written straight into
        ' S_属性.
        If Integer.TryParse(Txt少数.Text, i少数桁) Then
        Else
            i少数桁 = 0
        End If
        ICATer.S_属性(w細属性.No属性).i少数桁 = i少数桁

        BtnOK.Enabled = True
        AcceptButton = BtnOK

    End Sub
End Class
