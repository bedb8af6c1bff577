Option Strict Off
Option Explicit On
Public Class frmDepartment
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        On Error Resume Next
        Dim N As Integer
        Dim strDepartment As String
        strDepartment = txtDepartment.Text
        If strDepartment <> "" Then
            If lstDepartment.Items.Count = 0 Then
            Else
                For N = 0 To lstDepartment.Items.Count - 1
                    ' Only an exact match counts as a duplicate. A duplicate leaves without
                    ' clearing the text box.
                    If strDepartment = lstDepartment.Items.Item(N) Then Exit Sub
                Next
            End If
            lstDepartment.Items.Add(txtDepartment.Text)
        End If
        Call ResetTextDepartment()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        If lstDepartment.SelectedIndex > -1 Then
            If MsgBox("确定要删除吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then lstDepartment.Items.RemoveAt(lstDepartment.SelectedIndex)
        Else : MsgBox("请先选中要删除的部门！", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "提示")
        End If
        Call ResetTextDepartment()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        On Error Resume Next
        ' Save before the main window reloads its tree and grid, so they show the new list. A
        ' failed save keeps the window open.
        If Not SaveDepartment() Then Exit Sub
        Call formMain.AddTreeViewNode()
        Call formMain.FillMainDataGrid()
        Me.Close()

    End Sub

    Private Sub lstDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDepartment.SelectedIndexChanged
        On Error Resume Next
        ' Copy the selected name into the text box so a rename starts from the current name.
        If lstDepartment.SelectedIndex > -1 Then txtDepartment.Text = lstDepartment.Items.Item(lstDepartment.SelectedIndex)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        On Error Resume Next
        Dim AnsModify
        Dim strDepartment As String, strSQL As String
        Dim cmd As IDbCommand
        ' A name that is empty or already listed is not taken, as Add refuses it.
        If lstDepartment.SelectedIndex > -1 And txtDepartment.Text <> "" And Not lstDepartment.Items.Contains(txtDepartment.Text) Then
            AnsModify = MsgBox("确定要修改该部门名称吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示")
            If AnsModify = MsgBoxResult.Yes Then
                ' Keep the old name before the list item is overwritten, because the employee
                ' update matches on it. Quotes are doubled in both SQL literals.
                strDepartment = lstDepartment.Items.Item(lstDepartment.SelectedIndex)
                lstDepartment.Items.Item(lstDepartment.SelectedIndex) = (txtDepartment.Text)
                AnsModify = MsgBox("是否自动修改相关员工的部门？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示")
                If AnsModify = MsgBoxResult.Yes Then
                    strSQL = "update Employee set Department='" & Replace(CStr(lstDepartment.Items.Item(lstDepartment.SelectedIndex)), "'", "''") & "' where Department='" & Replace(strDepartment, "'", "''") & "'"
                    cmd = CreateCommand(strSQL)
                    ' The table takes the new name at once too, as the employees have it, even if
                    ' the window is then closed without its exit button. If the employees keep the
                    ' old name, so does the list.
                    If ExecuteCommand(cmd) Then
                        cmd = CreateCommand("update Department set DepartmentName=? where DepartmentName=?")
                        AddParameter(cmd, txtDepartment.Text)
                        AddParameter(cmd, strDepartment)
                        ExecuteCommand(cmd)
                    Else
                        lstDepartment.Items.Item(lstDepartment.SelectedIndex) = strDepartment
                    End If
                End If
            End If
        End If
        Call ResetTextDepartment()
    End Sub

    Private Sub GetDepartment()
        On Error Resume Next
        Dim cmd As IDbCommand
        Dim dtr As IDataReader
        Dim strSQL As String
        strSQL = "select * from Department"
        cmd = CreateCommand(strSQL)
        dtr = cmd.ExecuteReader
        ' A list that could not be read is not saved over the table: the window closes.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Me.DialogResult = DialogResult.Cancel : Exit Sub
        lstDepartment.Items.Clear()
        Do While dtr.Read
            lstDepartment.Items.Add(dtr("DepartmentName"))
        Loop
        dtr.Close()
    End Sub

    Private Function SaveDepartment() As Boolean
        On Error Resume Next
        Dim N As Integer
        Dim strSQL As String
        Dim cmd As IDbCommand
        ' The delete and the inserts are one transaction: if one fails, the table keeps the
        ' departments it had.
        Dim trans As IDbTransaction = conn.BeginTransaction()
        strSQL = "delete from Department "
        cmd = CreateCommand(strSQL)
        cmd.Transaction = trans
        cmd.ExecuteNonQuery()
        For N = 0 To lstDepartment.Items.Count - 1
            ' The table is rebuilt from scratch, and N stores each department's position so the
            ' list order is kept. An empty list leaves the table empty.
            strSQL = "insert into Department values( '" & N & "','" & Replace(CStr(lstDepartment.Items.Item(N)), "'", "''") & "')"
            cmd = CreateCommand(strSQL)
            cmd.Transaction = trans
            cmd.ExecuteNonQuery()
        Next
        Return EndTransaction(trans)
    End Function

    Private Sub ResetTextDepartment()
        txtDepartment.Text = ""
        txtDepartment.Focus()
    End Sub

    Private Sub frmDepartment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetDepartment()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        On Error Resume Next
        Dim index As Integer
        If lstDepartment.SelectedIndex > 0 Then
            index = lstDepartment.SelectedIndex - 1
            ' Copy the item above the previous one, then drop the original, now two below the copy.
            ' The target index is saved first: the removal and the reselection use it, as Mono,
            ' unlike .NET, does not move the selection down with the inserted copy.
            lstDepartment.Items.Insert(lstDepartment.SelectedIndex - 1, lstDepartment.Items.Item(lstDepartment.SelectedIndex))
            lstDepartment.Items.RemoveAt(index + 2)
            lstDepartment.SelectedIndex = index
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        On Error Resume Next
        Dim index As Integer
        If lstDepartment.SelectedIndex > -1 And lstDepartment.SelectedIndex < lstDepartment.Items.Count - 1 Then
            index = lstDepartment.SelectedIndex + 1
            lstDepartment.Items.Insert(lstDepartment.SelectedIndex + 2, lstDepartment.Items.Item(lstDepartment.SelectedIndex))
            ' Copy the item after the next one, then drop the original. With the 2nd of 5 selected
            ' (index 1), the copy goes to 3 and lands at 2 after the removal, which is the saved
            ' index.
            lstDepartment.Items.RemoveAt(lstDepartment.SelectedIndex)
            lstDepartment.SelectedIndex = index
        End If
    End Sub

End Class
