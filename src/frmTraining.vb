' Edits one training course and its trainee list in the Training and Trainee tables, using
' commands built by CreateCommand. The shared EmployeeTrainingStatus mode decides whether Save
' inserts a new row or updates the row whose key is held in gTrainingStructure.iKeyIndex. Load
' fills the inputs from gTrainingStructure only in update mode. Adding a trainee in add mode first
' saves the course and switches to update mode, so the key exists before the trainee window opens.
' Closing or disposing this form re-enables the buttons on formTrainingList.
Imports System.Data.OleDb
Partial Public Class frmTraining

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Kept across clicks so that one trainee window is reused; it is replaced only after it has
    ''' been disposed.
    ''' </summary>
    Public formTrainee As New frmTrainee
    ''' <summary>
    ''' Row count from the last trainee load. The delete handler scans exactly this many grid rows,
    ''' so it must be refreshed whenever the grid is reloaded.
    ''' </summary>
    Private iTraineeCount As Integer

    Private Sub frmTraining_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form starts from blank inputs and today's dates, then update mode fills it from
        ' gTrainingStructure. A failing step, such as an unparsable stored date, is skipped and
        ' loading carries on.
        On Error Resume Next
        ClearAllInputBox()
        If EmployeeTrainingStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            FillControlBox()
            FillDataGridTrainee()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Disposing raises the Disposed event below, which re-enables the buttons on
        ' formTrainingList.
        Me.Dispose()
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        If EmployeeTrainingStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' A failed insert leaves the form open with its inputs, so the user can retry.
            If Not SaveTrainingInfo() Then Exit Sub
            formTrainingList.FillDataGridTraining()
            ' Yes keeps the form in add mode, with cleared inputs and an empty trainee grid for
            ' the next course; No closes the form.
            If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                EmployeeTrainingStatus = AddUpdateBrowseEmployee.AddEmployee
                ClearAllInputBox()
            Else
                Me.Dispose()
            End If
            Exit Sub
        End If
        If EmployeeTrainingStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            ' Updates the row keyed by gTrainingStructure.iKeyIndex. A new course also reaches
            ' this path after btnAddTrainee has switched it to update mode.
            If Not UpdateTrainingInfo() Then Exit Sub
            MsgBox("修改成功!", MsgBoxStyle.Information, "修改")
            Me.Dispose()
            ' The list is refreshed after disposal; disposing has already run the handler that
            ' re-enables the list's buttons.
            formTrainingList.FillDataGridTraining()
        End If
    End Sub

    Private Sub ClearAllInputBox()
        txtTrainingName.Text = ""
        txtTrainingProvider.Text = ""
        txtTrainingContent.Text = ""
        txtTrainingMode.Text = ""
        txtTrainingStartDate.Value = Now
        txtTrainingStopDate.Value = Now
        txtTrainingFee.Text = ""
        txtOther.Text = ""
        UnselectGridRows(DataGridTrainee)
        ' Detaching the data source empties the trainee grid, because a new course has no trainees
        ' yet.
        DataGridTrainee.DataSource = Nothing
    End Sub

    Private Sub FillControlBox()
        txtTrainingName.Text = Trim(gTrainingStructure.strTrainingName)
        txtTrainingProvider.Text = Trim(gTrainingStructure.strTrainingProvider)
        txtTrainingContent.Text = Trim(gTrainingStructure.strTrainingContent)
        txtTrainingMode.Text = Trim(gTrainingStructure.strTrainingMode)
        ' Dates are stored as strings. CDate parses them with the current culture, the same
        ' culture ToShortDateString uses when saving.
        txtTrainingStartDate.Value = CDate(Trim(gTrainingStructure.strTrainingStartDate))
        txtTrainingStopDate.Value = CDate(Trim(gTrainingStructure.strTrainingStopDate))
        txtTrainingFee.Text = Trim(gTrainingStructure.strTrainingFee)
        txtOther.Text = Trim(gTrainingStructure.strTrainingOther)
    End Sub

    Private Sub btnAddTrainee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTrainee.Click
        On Error Resume Next
        If EmployeeTrainingStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' Trainees need a stored course row, so a new course is inserted first. Switching to
            ' update mode makes later saves update that row instead of inserting a duplicate.
            ' Its key is looked up by the name as the insert stores it (one space for none); in
            ' update mode the key is the course's already.
            If Not SaveTrainingInfo() Then Exit Sub
            EmployeeTrainingStatus = AddUpdateBrowseEmployee.UpdateEmployee
            GetTrainingKeyIndex(IIf(txtTrainingName.Text = "", Space(1), txtTrainingName.Text))
        End If
        ' A closed trainee window is disposed and cannot be shown again, so a fresh one is
        ' created.
        If formTrainee Is Nothing OrElse formTrainee.IsDisposed Then
            formTrainee = New frmTrainee
        End If
        ' All four buttons stay off while the trainee window is open, so this course cannot be
        ' saved, edited for trainees or closed in the meantime.
        Call DisableButton()
        formTrainee.Show()
    End Sub

    ''' <summary>
    ''' Adds an unnamed positional parameter. The order of the calls must match the order of the ?
    ''' marks in the SQL.
    ''' </summary>
    Private Sub AddParameter(ByVal DBCommand As System.Data.IDbCommand, ByVal objValue As Object)
        Dim DBParameter As System.Data.IDbDataParameter = DBCommand.CreateParameter()
        DBParameter.Value = objValue
        DBCommand.Parameters.Add(DBParameter)
    End Sub

    ''' <summary>
    ''' Every text field is sent as one space when it is empty. Dates are sent as short date
    ''' strings. The function returns ExecuteCommand's result, which callers use to decide whether
    ''' to continue.
    ''' </summary>
    Private Function SaveTrainingInfo() As Boolean
        On Error Resume Next
        Dim strSQL As String
        strSQL = "insert into Training(TrainingName,TrainingProvider,TrainingContent,TrainingMode,TrainingStartDate,TrainingStopDate,TrainingFee,TrainingOther) values(?,?,?,?,?,?,?,?)"
        Dim DBCommand As System.Data.IDbCommand
        DBCommand = CreateCommand(strSQL)
        AddParameter(DBCommand, IIf(txtTrainingName.Text = "", Space(1), txtTrainingName.Text))
        AddParameter(DBCommand, IIf(txtTrainingProvider.Text = "", Space(1), txtTrainingProvider.Text))
        AddParameter(DBCommand, IIf(txtTrainingContent.Text = "", Space(1), txtTrainingContent.Text))
        AddParameter(DBCommand, IIf(txtTrainingMode.Text = "", Space(1), txtTrainingMode.Text))
        AddParameter(DBCommand, txtTrainingStartDate.Value.ToShortDateString)
        AddParameter(DBCommand, txtTrainingStopDate.Value.ToShortDateString)
        AddParameter(DBCommand, IIf(txtTrainingFee.Text = "", Space(1), txtTrainingFee.Text))
        AddParameter(DBCommand, IIf(txtOther.Text = "", Space(1), txtOther.Text))
        Return ExecuteCommand(DBCommand)
    End Function

    Private Function UpdateTrainingInfo() As Boolean
        On Error Resume Next
        Dim strSQL As String
        ' Unlike the other fields, the name is passed unchanged, so an emptied name is stored as
        ' an empty string. The row is chosen by the key appended from
        ' gTrainingStructure.iKeyIndex.
        strSQL = "update Training set TrainingName=?,TrainingProvider=?,TrainingContent=?,TrainingMode=?,TrainingStartDate=?,TrainingStopDate=?,TrainingFee=?,TrainingOther=? where TrainingKeyIndex=" & gTrainingStructure.iKeyIndex
        Dim DBCommand As System.Data.IDbCommand
        DBCommand = CreateCommand(strSQL)
        AddParameter(DBCommand, txtTrainingName.Text)
        AddParameter(DBCommand, IIf(txtTrainingProvider.Text = "", Space(1), txtTrainingProvider.Text))
        AddParameter(DBCommand, IIf(txtTrainingContent.Text = "", Space(1), txtTrainingContent.Text))
        AddParameter(DBCommand, IIf(txtTrainingMode.Text = "", Space(1), txtTrainingMode.Text))
        AddParameter(DBCommand, txtTrainingStartDate.Value.ToShortDateString)
        AddParameter(DBCommand, txtTrainingStopDate.Value.ToShortDateString)
        AddParameter(DBCommand, IIf(txtTrainingFee.Text = "", Space(1), txtTrainingFee.Text))
        AddParameter(DBCommand, IIf(txtOther.Text = "", Space(1), txtOther.Text))
        Return ExecuteCommand(DBCommand)
    End Function
    Private Sub GetTrainingKeyIndex(ByVal strTrainingName)
        On Error Resume Next
        Dim strSQL As String = "select * from Training where TrainingName=?"
        Dim DBCommand As System.Data.IDbCommand
        DBCommand = CreateCommand(strSQL)
        AddParameter(DBCommand, strTrainingName)
        Dim DBReader As System.Data.IDataReader = DBCommand.ExecuteReader()
        ' Each row with this name overwrites iKeyIndex, so with duplicate names the last row read
        ' wins. With no match, iKeyIndex keeps its previous value.
        While DBReader.Read()
            gTrainingStructure.iKeyIndex = CInt(DBReader.Item("TrainingKeyIndex"))
        End While
        DBReader.Close()
    End Sub
    Public Function FillDataGridTrainee()
        On Error Resume Next
        Dim adapter As System.Data.IDataAdapter
        Dim sql As String
        ' KeyIndex comes first so the delete handler can read it from column 0. The other columns
        ' get Chinese captions for display.
        sql = "select KeyIndex,EmployeeNumber as 员工编号,EmployeeName as 姓名,TrainingResult as 培训结果,TrainingFee as 培训费用,Other as 备注 from Trainee where TrainingIndex=" & gTrainingStructure.iKeyIndex
        adapter = CreateAdapter(sql)
        Dim ds As New DataSet("dsTrainee")
        Dim dgts As New DataGridTableStyle
        Dim dgcs As DataGridColumnStyle
        adapter.Fill(ds)
        iTraineeCount = ds.Tables(0).Rows.Count()
        ' Fill names the first table "Table", so the style's mapping name and the DataSource
        ' lookup point to the same table. That match lets the width settings below apply.
        dgts.MappingName = ds.Tables(0).TableName
        UnselectGridRows(DataGridTrainee)
        DataGridTrainee.TableStyles.Clear()
        DataGridTrainee.TableStyles.Add(dgts)
        DataGridTrainee.DataSource = ds.Tables("Table")
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(0)
        ' A width of zero hides the key column, while its values can still be read through the
        ' grid.
        dgcs.Width = 0
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(1)
        dgcs.Width = 70
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(2)
        dgcs.Width = 70
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(3)
        dgcs.Width = 140
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(4)
        dgcs.Width = 60
        dgcs = DataGridTrainee.TableStyles(0).GridColumnStyles(5)
        dgcs.Width = 116
    End Function

    Private Sub btnDeleteTrainee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTrainee.Click
        On Error Resume Next
        Dim bSelected As Boolean = False
        ' Rows are checked in order. The first selected row the user confirms is deleted and the
        ' loop ends; declining moves on to the next selected row.
        For iIndex As Integer = 0 To iTraineeCount - 1
            If DataGridTrainee.IsSelected(iIndex) Then
                bSelected = True
                If MsgBox("确定要删除该记录吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "提示") = MsgBoxResult.Yes Then
                    ' The key comes from the hidden column 0. For example, a row whose KeyIndex is
                    ' 12 runs delete * from Trainee where KeyIndex=12.
                    Dim strSQL As String = "delete * from Trainee where KeyIndex=" & DataGridTrainee.Item(iIndex, 0)
                    Dim DBCommand As System.Data.IDbCommand
                    DBCommand = CreateCommand(strSQL)
                    If Not ExecuteCommand(DBCommand) Then Exit Sub
                    ' Reloading also resets iTraineeCount to the new number of rows.
                    FillDataGridTrainee()
                    MsgBox("记录已被删除!", MsgBoxStyle.Exclamation, "删除")
                    Exit For
                End If
            End If
        Next
        ' Shown only when no row in the range was selected; declining every confirmation shows
        ' nothing.
        If bSelected = False Then
            MsgBox("请先选中要删除的记录", MsgBoxStyle.Exclamation, "提示")
        End If
    End Sub

    Private Sub frmTraining_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposed and Closed both re-enable the list's buttons, so either way of leaving this
        ' form restores them.
        formTrainingList.EnableButton()
    End Sub
    ''' <summary>
    ''' Reverses DisableButton, turning the same four buttons back on.
    ''' </summary>
    Public Sub EnableButton()
        btnAddTrainee.Enabled = True
        btnDeleteTrainee.Enabled = True
        btnSave.Enabled = True
        btnExit.Enabled = True
    End Sub
    Private Sub DisableButton()
        btnAddTrainee.Enabled = False
        btnDeleteTrainee.Enabled = False
        btnSave.Enabled = False
        btnExit.Enabled = False
    End Sub

    Private Sub frmTraining_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        formTrainingList.EnableButton()
    End Sub
End Class
