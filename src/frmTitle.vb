Public Class frmTitle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

#Region " 主程序 "
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        On Error Resume Next
        Dim strNewTitle As String
        Dim intIndex As Integer
        strNewTitle = txtTitle.Text
        If strNewTitle <> "" Then
            If Not lstTitle.Items.Count = 0 Then
                For intIndex = 0 To lstTitle.Items.Count - 1
                    If strNewTitle = CType(lstTitle.Items(intIndex), String) Then
                        ' A duplicate leaves the text box as typed, because ResetTextTitle is
                        ' skipped.
                        Exit Sub
                    End If
                Next
            End If
            lstTitle.Items.Add(txtTitle.Text)
        End If
        ResetTextTitle()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        If lstTitle.SelectedIndex > -1 Then
            If MsgBox("确定要删除吗？", vbYesNo + vbExclamation, "提示") = vbYes Then
                lstTitle.Items.RemoveAt(lstTitle.SelectedIndex)
            End If
        Else
            MsgBox("请先选中要删除的职称！", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "提示")
        End If
        ResetTextTitle()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        On Error Resume Next
        ' Saving comes before the grid refresh so the main window sees the new titles. A failed
        ' save keeps the window open.
        If Not SaveTitle() Then Exit Sub
        formMain.FillMainDataGrid()
        Me.Close()
    End Sub

    Private Sub lstTitle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTitle.SelectedIndexChanged
        If lstTitle.SelectedIndex > -1 Then
            ' Filling the text box lets Modify rename the selected entry.
            txtTitle.Text = lstTitle.Items.Item(lstTitle.SelectedIndex)
        End If
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        On Error Resume Next
        ' A name that is empty or already listed is not taken, as Add refuses it.
        If lstTitle.SelectedIndex > -1 And txtTitle.Text <> "" And Not lstTitle.Items.Contains(txtTitle.Text) Then
            If MsgBox("确定要修改职称的名称吗？", vbYesNo + vbExclamation, "提示") = vbYes Then
                Dim strOldTitle As String
                Dim strCmdSql As String
                ' The old name must be read before the list entry is overwritten, because it is
                ' the match for the employee update.
                strOldTitle = CType(lstTitle.Items.Item(lstTitle.SelectedIndex), String)
                lstTitle.Items.Item(lstTitle.SelectedIndex) = txtTitle.Text
                If MsgBox("是否自动修改相关员工的职称？", vbYesNo + vbQuestion, "提示") = vbYes Then
                    strCmdSql = "update Employee set theTitle='" & Replace(CStr(lstTitle.Items.Item(lstTitle.SelectedIndex)), "'", "''") & "' where theTitle='" & Replace(strOldTitle, "'", "''") & "'"
                    Dim cmd As IDbCommand
                    ' Employee rows change at once, and so does the title in its table, even if the
                    ' window is then closed without its exit button. If the employees keep the old
                    ' name, so does the list.
                    cmd = CreateCommand(strCmdSql)
                    If ExecuteCommand(cmd) Then
                        cmd = CreateCommand("update Title set TitleName=? where TitleName=?")
                        AddParameter(cmd, txtTitle.Text)
                        AddParameter(cmd, strOldTitle)
                        ExecuteCommand(cmd)
                    Else
                        lstTitle.Items.Item(lstTitle.SelectedIndex) = strOldTitle
                    End If
                End If
            End If
        End If
        ResetTextTitle()
    End Sub
    Private Sub GetTitle()
        On Error Resume Next
        Dim strCmdSql As String = "select * from Title"
        Dim cmd As IDbCommand = CreateCommand(strCmdSql)
        Dim odr As IDataReader = cmd.ExecuteReader()
        ' A list that could not be read is not saved over the table: the window closes.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Me.DialogResult = DialogResult.Cancel : Exit Sub
        lstTitle.Items.Clear()
        While odr.Read() = True
            lstTitle.Items.Add(odr.Item("TitleName"))
        End While
        odr.Close()
    End Sub

    Private Function SaveTitle() As Boolean
        On Error Resume Next
        Dim strCmdSql As String = "delete from Title "
        Dim cmd As IDbCommand = CreateCommand(strCmdSql)
        Dim intIndex As Integer

        ' The whole table is cleared and rewritten, so the stored order is the list order, with
        ' each position saved in the first column. An empty list leaves the table empty. The
        ' delete and the inserts are one transaction: if one fails, the table keeps its titles.
        Dim trans As IDbTransaction = conn.BeginTransaction()
        cmd.Transaction = trans
        cmd.ExecuteNonQuery()
        For intIndex = 0 To lstTitle.Items.Count - 1
            strCmdSql = "insert into Title values( '" & intIndex & "','" & Replace(CType(lstTitle.Items.Item(intIndex), String), "'", "''") & "')"
            cmd = CreateCommand(strCmdSql)
            cmd.Transaction = trans
            cmd.ExecuteNonQuery()
        Next
        Return EndTransaction(trans)
    End Function

    Private Sub ResetTextTitle()
        txtTitle.Text = ""
        txtTitle.Focus()
    End Sub

    Private Sub frmTitle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetTitle()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        On Error Resume Next
        Dim intIndex As Integer
        If lstTitle.SelectedIndex > 0 Then
            ' The target index is taken before the list changes, so the removal of the original (two
            ' below the copy) and reselecting do not depend on where the selection ends up after
            ' the insert.
            intIndex = lstTitle.SelectedIndex - 1
            lstTitle.Items.Insert(lstTitle.SelectedIndex - 1, lstTitle.Items(lstTitle.SelectedIndex))
            lstTitle.Items.RemoveAt(intIndex + 2)
            lstTitle.SelectedIndex = intIndex
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        On Error Resume Next
        Dim intIndex As Integer
        If lstTitle.SelectedIndex > -1 And lstTitle.SelectedIndex < lstTitle.Items.Count - 1 Then
            intIndex = lstTitle.SelectedIndex + 1
            ' Inserting two places on puts the copy after the next item, and removing the original
            ' shifts it back one. With A,B,C and A selected: A,B,A,C, then B,A,C. For the
            ' last-but-one item, the insert index equals Count, so the copy is appended.
            lstTitle.Items.Insert(lstTitle.SelectedIndex + 2, lstTitle.Items(lstTitle.SelectedIndex))
            lstTitle.Items.RemoveAt(lstTitle.SelectedIndex)
            lstTitle.SelectedIndex = intIndex
        End If
    End Sub


#End Region
End Class
