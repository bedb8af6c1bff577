' Holds the shared form instances and registration state, and starts the program by showing the
' login dialog modally. GetDriveSerial reads a volume serial through WMI, CalculateRegisterCode
' turns a serial into a six-digit code, and MinusTryTimes lowers the stored try count by one.
Imports System.Management

Module modMain
    '定义要用的几个窗体的一个实例
    Public formMain As New frmMain
    Public strDataGridQuery As String '定义查询字符串
    Public strTrainingQuery As String

    Public formEmployee As New frmEmployee
    Public formRewardsPunishmentList As New frmRewardsPunishmentList
    Public formTrainingList As New frmTrainingList
    Public formTraining As New frmTraining
    Public formDemissionList As New frmDemissionList
    Public formEmployeeTransferList As New frmEmployeeTransferList
    Public formUser As New frmUser
    Public formEmployeeExportExcel As New frmEmployeeExportExcel
    Public formWorkExperience As New frmWorkExperience
    Public formSocialRelation As New frmSocialRelation
    Public formProgress As New frmProgress
    Public formSoftwareRegister As New frmSoftwareRegister

    Public iTryTimes As Integer
    Public strHardDiskSerialNumber As String
    Public strRegisterCode As String
    Public blnRegister As Boolean = False

    '启动程序
    Public Sub main()
        Dim formLogin As New frmLogin
        formLogin.ShowDialog()
    End Sub

    '获取硬盘序列号
    Public Function GetDriveSerial(ByVal DriveLetter As String) As String
        On Error Resume Next
        ' DriveLetter goes straight into the WMI object path, so "C:" gives
        ' Win32_logicaldisk='C:'.
        Dim querystring As String = "Win32_logicaldisk='" & DriveLetter & "'"
        Dim Obj As New ManagementObject(querystring)
        Return CStr(Obj.Properties("VolumeSerialNumber").Value)
    End Function

    '计算注册码
    Public Function CalculateRegisterCode(ByVal SerialNumber As String) As String
        On Error Resume Next
        Dim iSum As Integer
        Dim strCode As String = SerialNumber.Substring(0, 4)
        ' Each of the first four characters adds its digit value if numeric, else its character
        ' code, so "1234" sums to 10.
        For i As Integer = 0 To 3
            If IsNumeric(strCode.Substring(i, 1)) Then
                iSum += CInt(strCode.Substring(i, 1))
            Else
                iSum += Asc(strCode.Substring(i, 1))
            End If
        Next
        strCode = CStr(iSum * 19770821)
        ' Keeps the first six digits of the product: a sum of 10 gives 197708210, so the code is
        ' "197708".
        strCode = strCode.Substring(0, 6)
        Return strCode
    End Function

    '错误一次尝试的权限
    Public Sub MinusTryTimes()
        On Error Resume Next
        Dim str As String = getSystemParam(SystemParameter.TryTimes)
        ' The count is stored as text, so a stored "3" is written back as "2".
        Dim i As Integer = CInt(str) - 1
        setSystemParam(SystemParameter.TryTimes, CStr(i))
    End Sub

End Module
