''' <summary>
''' Adds or updates one reward or punishment record. In update mode it clears the inputs and loads
''' them from gRewardsStructure, and in both modes it fills the two employee combo boxes from
''' nowEmployeeNumberName. Picking a number or a name looks up the matching entry and sets the other
''' box. Save builds an insert or an update statement from the inputs, runs it, then has
''' formRewardsPunishmentList refresh its grid. EmployeeRewardsStatus picks the mode and must be set
''' before the form loads; disposing or closing the form calls EnableButton on the list form.
''' </summary>
Public Class frmRewardsPunishment
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmRewardsPunishment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        If EmployeeRewardsStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            '假如是更新的话，清空所有的控件，并且填充控件
            ClearAllInputBox()
            FillControlBox()
        End If

        ' Items go into both boxes in array order, so index i in either box matches entry i of
        ' nowEmployeeNumberName, which the name handler relies on.
        FillEmployeeNumberName()
    End Sub
    Private Sub FillEmployeeNumberName()
        On Error Resume Next
        Dim iCount As Integer


        GetAllEmployeeNumberAndName()

        '对员工编号进行填充
        For iCount = 0 To nowEmployeeNumberName.Length - 1
            Me.cboEmployeeNumber.Items.Add(nowEmployeeNumberName(iCount).strEmployeeNumber)
            Me.cboEmployeeName.Items.Add(nowEmployeeNumberName(iCount).strEmployeeName)
        Next
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next

        Dim cmd As IDbCommand
        Dim SQL As String

        If EmployeeRewardsStatus = AddUpdateBrowseEmployee.AddEmployee Then
            ' Each text input goes inside single quotes with any quote doubled, and an empty input
            ' is sent as one space rather than an empty string; e.g. O'Neil becomes 'O''Neil'.
            SQL = "insert into RewardsPunishment(EmployeeNumber,pName,RewardsDate,WhyRewards,HowRewards,Other) values('" _
                        & IIf(Me.cboEmployeeNumber.Text = "", Space(1), Replace(Me.cboEmployeeNumber.Text, "'", "''")) & "','" _
                        & IIf(Me.cboEmployeeName.Text = "", Space(1), Replace(Me.cboEmployeeName.Text, "'", "''")) & "','" _
                        & Me.txtDate.Value.ToShortDateString & "','" _
                        & IIf(Me.txtReason.Text = "", Space(1), Replace(Me.txtReason.Text, "'", "''")) & "','" _
                        & IIf(Me.txtHow.Text = "", Space(1), Replace(Me.txtHow.Text, "'", "''")) & "','" _
                        & IIf(Me.txtOther.Text = "", Space(1), Replace(Me.txtOther.Text, "'", "''")) & "')"
            cmd = CreateCommand(SQL)
            ' When ExecuteCommand returns False the form stays open with its inputs and the list
            ' is not refreshed.
            If Not ExecuteCommand(cmd) Then Exit Sub
            formRewardsPunishmentList.FillDataGridRewards()

            ' Yes keeps the form open in add mode with cleared inputs for another record; No
            ' closes it.
            If MsgBox("添加成功！ 是否需要继续添加 ?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                ClearAllInputBox()
            Else
                Me.Dispose()
            End If
            Exit Sub
        End If

        If EmployeeRewardsStatus = AddUpdateBrowseEmployee.UpdateEmployee Then
            ' The row is chosen by gRewardsStructure.iKeyIndex, the same structure FillControlBox
            ' read from, and the key is joined as a number without quotes.
            SQL = "update RewardsPunishment set EmployeeNumber='" _
                        & IIf(Me.cboEmployeeNumber.Text = "", Space(1), Replace(Me.cboEmployeeNumber.Text, "'", "''")) & "',pName='" _
                        & IIf(Me.cboEmployeeName.Text = "", Space(1), Replace(Me.cboEmployeeName.Text, "'", "''")) & "',RewardsDate='" _
                        & Me.txtDate.Value.ToShortDateString & "',WhyRewards='" _
                        & IIf(Me.txtReason.Text = "", Space(1), Replace(Me.txtReason.Text, "'", "''")) & "',HowRewards='" _
                        & IIf(Me.txtHow.Text = "", Space(1), Replace(Me.txtHow.Text, "'", "''")) & "',Other='" _
                        & IIf(Me.txtOther.Text = "", Space(1), Replace(Me.txtOther.Text, "'", "''")) & "' where RewardsKeyIndex=" _
                        & gRewardsStructure.iKeyIndex

            cmd = CreateCommand(SQL)
            If Not ExecuteCommand(cmd) Then Exit Sub
            formRewardsPunishmentList.FillDataGridRewards()

            MsgBox("修改成功!", MsgBoxStyle.Information, "修改奖惩记录")
            Me.Dispose()

        End If
    End Sub

    Private Sub FillControlBox()
        Me.cboEmployeeNumber.Text = Trim(gRewardsStructure.strEmployeeNumber)
        Me.cboEmployeeName.Text = Trim(gRewardsStructure.strEmployeeName)
        ' CDate parses the stored text with the current culture, matching the ToShortDateString
        ' format used when saving on the same machine.
        Me.txtDate.Value = CDate(Trim(gRewardsStructure.strRewardsDate))
        Me.txtReason.Text = Trim(gRewardsStructure.strRewardsReason)
        Me.txtHow.Text = Trim(gRewardsStructure.strRewardsHow)
        Me.txtOther.Text = Trim(gRewardsStructure.strOther)

    End Sub
    Private Sub ClearAllInputBox()
        Me.cboEmployeeNumber.Text = ""
        Me.cboEmployeeName.Text = ""
        ' A date picker cannot be blank, so clearing sets it to the current date and time.
        Me.txtDate.Value = Now
        Me.txtReason.Text = ""
        Me.txtHow.Text = ""
        Me.txtOther.Text = ""

    End Sub

    Private Sub frmRewardsPunishment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape discards unsaved input the same way btnExit does.
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If


    End Sub

    Private Sub cboEmployeeNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeNumber.SelectedIndexChanged
        On Error Resume Next
        Dim iCount As Integer

        ' Every entry is checked with no early exit, so if a number appears more than once the
        ' last match's name is shown.
        For iCount = 0 To nowEmployeeNumberName.Length - 1
            If Me.cboEmployeeNumber.Text = nowEmployeeNumberName(iCount).strEmployeeNumber Then
                Me.cboEmployeeName.Text = nowEmployeeNumberName(iCount).strEmployeeName
            End If
        Next
    End Sub

    Private Sub cboEmployeeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployeeName.SelectedIndexChanged
        On Error Resume Next
        Dim iCount As Integer
        ' The number already chosen stays when it is this name's, as two employees may share a name.
        If cboEmployeeNumber.SelectedIndex > -1 AndAlso cboEmployeeName.Text = nowEmployeeNumberName(cboEmployeeNumber.SelectedIndex).strEmployeeName Then Exit Sub

        ' Otherwise the last entry with this name sets the number; e.g. if entries 2 and 5 share a
        ' name, the number box shows entry 5's number.
        For iCount = 0 To nowEmployeeNumberName.Length - 1
            If Me.cboEmployeeName.Text = nowEmployeeNumberName(iCount).strEmployeeName Then
                Me.cboEmployeeNumber.Text = nowEmployeeNumberName(iCount).strEmployeeNumber
            End If
        Next


    End Sub

    Private Sub frmRewardsPunishment_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        ' The list form's buttons are re-enabled here and on Closed, so both closing the window
        ' and the Dispose calls from the buttons and Escape reach EnableButton.
        formRewardsPunishmentList.EnableButton()
    End Sub

    Private Sub frmRewardsPunishment_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        formRewardsPunishmentList.EnableButton()
    End Sub
End Class
