' Maintains the list of position names kept in the ePosition table. The list is loaded from the
' table when the form opens, and add, delete, move and rename edits change only the on-screen
' list. The one exception is a rename that is also applied to employees, which writes to both
' Employee and ePosition at once. The exit button rewrites ePosition from the list, in list order,
' and closes the window only if that save succeeds.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class frmPosition
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub

    '添加职位，之后修改栏设置成空白
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A duplicate name leaves by Exit Sub before ResetTextPosition, so the typed text stays in
        ' the box. An empty name still clears the box.
        On Error Resume Next
        Dim sPosition As String
        Dim i As Integer
        sPosition = txtPosition.Text
        If sPosition <> "" Then
            If lstPosition.Items.Count <> 0 Then
                For i = 0 To lstPosition.Items.Count - 1
                    If sPosition = lstPosition.Items(i) Then
                        Exit Sub
                    End If
                Next i
            End If
            lstPosition.Items.Add(txtPosition.Text)
        End If
        ResetTextPosition()
    End Sub

    '删除设置的职位
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        If lstPosition.SelectedIndex > -1 Then
            If MsgBox("确定要删除吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                lstPosition.Items.RemoveAt(lstPosition.SelectedIndex)
            End If
        Else
            MsgBox("请先选中要删除的职位！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
        End If
        ResetTextPosition()
    End Sub

    '退出时保存入库
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        On Error Resume Next
        ' A failed save keeps the window open.
        If Not SavePosition() Then Exit Sub
        ' Reached only after a successful save, so the main grid is refilled from the table just
        ' rewritten.
        formMain.FillMainDataGrid()
        Me.Close()
    End Sub

    Private Sub lstPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPosition.SelectedIndexChanged
        On Error Resume Next
        If lstPosition.SelectedIndex > -1 Then
            ' Copies the selection into the text box so it can be edited and sent to Modify.
            ' Unedited text matches an existing item, so Modify then ignores it.
            txtPosition.Text = lstPosition.Items(lstPosition.SelectedIndex)
        End If
    End Sub

    '修改设置的职位
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        On Error Resume Next
        Dim sOldPosition As String
        Dim sql As String
        Dim cmdPosition As IDbCommand
        ' A name that is empty or already listed is not taken, as Add refuses it.
        If lstPosition.SelectedIndex > -1 And txtPosition.Text <> "" And Not lstPosition.Items.Contains(txtPosition.Text) Then
            If MsgBox("确定要修改该职位名称吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                sOldPosition = lstPosition.Items(lstPosition.SelectedIndex)
                ' The list entry is renamed even if the employee update below is declined, but not
                ' if it fails.
                lstPosition.Items(lstPosition.SelectedIndex) = txtPosition.Text
                If MsgBox("是否自动修改相关员工的职位？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示") = MsgBoxResult.Yes Then
                    sql = "update Employee set thePosition='" & Replace(CStr(lstPosition.Items(lstPosition.SelectedIndex)), "'", "''") & "' where thePosition='" & Replace(sOldPosition, "'", "''") & "'"
                    cmdPosition = CreateCommand(sql)
                    ' The table takes the new name at once too, as the employees have it, even if
                    ' the window is then closed without its exit button.
                    If ExecuteCommand(cmdPosition) Then
                        ' OleDb binds ? placeholders by position, so the new name must be added
                        ' before the old one.
                        cmdPosition = CreateCommand("update ePosition set PositionName=? where PositionName=?")
                        AddParameter(cmdPosition, txtPosition.Text)
                        AddParameter(cmdPosition, sOldPosition)
                        ExecuteCommand(cmdPosition)
                    Else
                        lstPosition.Items(lstPosition.SelectedIndex) = sOldPosition
                    End If
                End If
            End If
        End If
        ResetTextPosition()
    End Sub

    Private Sub GetPosition()
        On Error Resume Next
        Dim sql As String
        Dim cmdPosition As System.Data.IDbCommand
        sql = "select * from ePosition"
        cmdPosition = CreateCommand(sql)
        Dim objReader As IDataReader = cmdPosition.ExecuteReader
        ' A list that could not be read is not saved over the table: the window closes.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示") : Me.DialogResult = DialogResult.Cancel : Exit Sub
        ' Cleared before filling, so reloading never duplicates entries.
        lstPosition.Items.Clear()
        Do While objReader.Read
            lstPosition.Items.Add(objReader("PositionName"))
        Loop
        objReader.Close()
    End Sub

    Private Function SavePosition() As Boolean
        On Error Resume Next
        Dim sql As String
        Dim i As Integer
        Dim cmdPosition As System.Data.IDbCommand
        ' The table is emptied and rebuilt from the list, so an empty list leaves ePosition empty.
        ' The delete and the inserts are one transaction: if one fails, the table keeps the
        ' positions it had.
        Dim trans As IDbTransaction = conn.BeginTransaction()
        sql = "delete from ePosition"
        cmdPosition = CreateCommand(sql)
        cmdPosition.Transaction = trans
        cmdPosition.ExecuteNonQuery()
        If lstPosition.Items.Count <> 0 Then
            For i = 0 To lstPosition.Items.Count - 1
                ' The list index is stored as the first column, so position order is saved as 0,
                ' 1, 2 and so on. Quotes in a name are doubled so it stays inside the SQL literal.
                sql = "insert into ePosition values( '" & i & "','" & Replace(CStr(lstPosition.Items(i)), "'", "''") & "')"
                cmdPosition = CreateCommand(sql)
                cmdPosition.Transaction = trans
                cmdPosition.ExecuteNonQuery()
            Next i
        End If
        ' Passes on the result of ending the transaction, which btnExit uses to decide whether to
        ' close.
        Return EndTransaction(trans)
    End Function

    ''' <summary>
    ''' Called at the end of Add, Delete and Modify so the box is empty and focused for the next
    ''' entry.
    ''' </summary>
    Private Sub ResetTextPosition()
        txtPosition.Text = ""
        txtPosition.Focus()
    End Sub

    Private Sub frmPosition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is read only here; later edits stay in memory until the exit save.
        GetPosition()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        On Error Resume Next
        Dim i As Integer
        If lstPosition.SelectedIndex > 0 Then
            i = lstPosition.SelectedIndex - 1
            ' With the selection at 3, a copy is inserted at 2, which pushes the original to 4
            ' (i+2). The original is removed and 2 is selected.
            lstPosition.Items.Insert(lstPosition.SelectedIndex - 1, lstPosition.Items(lstPosition.SelectedIndex))
            lstPosition.Items.RemoveAt(i + 2)
            lstPosition.SelectedIndex = i
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        On Error Resume Next
        Dim i As Integer
        If lstPosition.SelectedIndex > -1 And lstPosition.SelectedIndex < lstPosition.Items.Count - 1 Then
            i = lstPosition.SelectedIndex + 1
            ' With the selection at 3, a copy is inserted at 5, after it, so the selection stays
            ' at 3. Removing index 3 moves the copy to 4, which is then selected.
            lstPosition.Items.Insert(lstPosition.SelectedIndex + 2, lstPosition.Items(lstPosition.SelectedIndex))
            lstPosition.Items.RemoveAt(lstPosition.SelectedIndex)
            lstPosition.SelectedIndex = i
        End If
    End Sub
End Class
