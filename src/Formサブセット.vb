''' <summary>
''' A modal dialog that gathers choices into public fields. The caller opens it through the
''' ShowDialog overload, which fills the controls from its arguments, then reads isb_先, isb_後,
''' isb_箱数, csb_区分根拠 and the three Boolean fields after it returns. Each control's change handler
''' copies that control's state into one field, and OK or Cancel sets the DialogResult that is
''' returned.
''' </summary>
Public Class Formサブセット

    Public isb_先 As Integer
    Public isb_後 As Integer
    Public isb_箱数 As Integer
    Public csb_区分根拠 As String
    Public bsb_同違 As Boolean
    Public bsb_上下 As Boolean
    Public bsb_クリップ As Boolean

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCANCEL.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal cdflt As String, ByVal n As Integer, ByVal cnm As String(), Optional ByVal bプロパティ As Boolean = False, Optional ByVal b同違 As Boolean = True, Optional ByVal b上下 As Boolean = True) As DialogResult

        ' Assigned directly because checking a radio button that is already checked raises no
        ' CheckedChanged, so the handler alone might not reset this field.
        bsb_クリップ = True
        Me.Radioクリップ.Checked = True
        If Not b同違 Then
            Me.Radio相違.Checked = True
        Else
            Me.Radio同一.Checked = True
        End If
        If b上下 Then
            Me.Radio上実装.Checked = True
        Else
            Me.Radio下実装.Checked = True
        End If
        ' If the new text differs, setting it raises TextChanged, which copies it into csb_区分根拠.
        Me.Text区分根拠.Text = cdflt
        Me.List区分.Items.Clear()

        ' n only decides whether cnm is loaded, so a negative n leaves the list empty.
        If n >= 0 Then
            Me.List区分.Items.AddRange(cnm)
        End If

        ' When True, the box count and layout stay as last set; otherwise they return to 2 and
        ' 縦型.
        If bプロパティ Then
            Me.Combo箱数.Enabled = False
            Me.Radio右.Enabled = False
            Me.Radio下.Enabled = False
        Else
            Me.Combo箱数.Enabled = True
            Me.Radio右.Enabled = True
            Me.Radio下.Enabled = True
            ' If Radio右 was already checked, its handler won't run, so the direction pair is
            ' assigned below.
            Me.Radio右.Checked = True
            ' Set directly, as above.
            isb_先 = 0
            isb_後 = 2
            ' isb_箱数 is set from this selection only through SelectedIndexChanged, which runs only
            ' if the index actually changes.
            Me.Combo箱数.SelectedIndex = 1
        End If

        ' Returns the result set by BtnOK or BtnCANCEL.
        Return MyBase.ShowDialog(Owner)

    End Function

    ''' <summary>
    ''' In each direction handler, isb_後 equals (isb_先 + 2) mod 4; for example, 下 sets 3 and (3 + 2)
    ''' mod 4 = 1.
    ''' </summary>
    Private Sub Radio上_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        isb_先 = 1
        isb_後 = 3
    End Sub

    Private Sub Radio左_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        isb_先 = 2
        isb_後 = 0
    End Sub

    Private Sub Radio右_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio右.CheckedChanged
        isb_先 = 0
        isb_後 = 2
    End Sub

    Private Sub Radio下_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio下.CheckedChanged
        isb_先 = 3
        isb_後 = 1
    End Sub

    Private Sub Combo箱数_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo箱数.SelectedIndexChanged
        ' CInt converts the combo text, so every item must be a numeric string.
        Me.isb_箱数 = CInt(Me.Combo箱数.Text)
    End Sub

    Private Sub List区分_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List区分.Click
        ' The chosen entry passes through TextChanged into csb_区分根拠, and the user can still edit
        ' it afterwards.
        Me.Text区分根拠.Text = Me.List区分.Text
    End Sub

    Private Sub Text区分根拠_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text区分根拠.TextChanged
        Me.csb_区分根拠 = Me.Text区分根拠.Text
    End Sub

    Private Sub Radio同一_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio同一.CheckedChanged
        bsb_同違 = True
    End Sub

    Private Sub Radio相違_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio相違.CheckedChanged
        bsb_同違 = False
    End Sub

    Private Sub Radio上実装_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio上実装.CheckedChanged
        bsb_上下 = True
    End Sub

    Private Sub Radio下実装_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio下実装.CheckedChanged
        bsb_上下 = False
    End Sub

    Private Sub Radioクリップ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioクリップ.CheckedChanged
        bsb_クリップ = True
    End Sub

    Private Sub Radioデフォルト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radioデフォルト.CheckedChanged
        bsb_クリップ = False
    End Sub

End Class
