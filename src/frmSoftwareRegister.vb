''' <summary>
''' Shows the machine's disk serial number and the registration text, and turns a typed register
''' code into a saved licence when it matches the code computed from that serial. The load handler
''' reads the shared values strHardDiskSerialNumber, blnRegister and strRegisterCode. A successful
''' registration writes those same values back, stores the code as a system parameter and retitles
''' the main form.
''' </summary>
Public Class frmSoftwareRegister
    Inherits System.Windows.Forms.Form

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Disposing closes the form and releases its controls, so this instance cannot be shown
        ' again.
        Me.Dispose()
    End Sub

    Private Sub frmSoftwareRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This displayed text is what btnReg_Click passes to CalculateRegisterCode, so the
        ' expected code depends on it.
        txtHardDiskSerialNumber.Text = strHardDiskSerialNumber

        ' An already registered copy shows its stored code locked against editing.
        If blnRegister = True Then
            txtRegisterCode.Text = strRegisterCode
            txtRegisterCode.ReadOnly = True
        End If


        '注册说明
        txtRegDescription.Text = "感谢您选择新天系列软件，本软件是共享软件！" & _
        vbCrLf & vbCrLf & _
        "共享软件是以" & Chr(&HA1B0) & "先使用后付费" & Chr(&HA1B1) & "的方式销售的享有版权的软件。" & _
        "用户可以从各种渠道免费得到它的拷贝，也可以自由传播它。用户可以" & vbCr & _
        "先使用或试用共享软件，认为满意后再向作者付费。" & vbCr & vbLf & vbCr & vbLf & _
        "新天通用人力资源管理系统软件注册费用仅为人民币120元。" & vbCr & vbLf

        '注册方式
        txtRegMethod.Text = "请按照以下步骤注册使用本软件：" & _
        vbCrLf & vbCrLf & _
        "一、汇款或转账至下列账号：" & vbCrLf & vbCrLf & _
        Space(2) & "开户局:   中国邮政储蓄 [广州市石牌邮政储蓄所]" & vbCr & vbLf & _
        Space(2) & "存折帐号: 600000000000000000" & vbCr & vbLf & _
        Space(2) & "户名:     张三" & vbCr & vbLf & vbCr & vbLf & _
        "二、发送电子邮件到 sales@vendor.example, 邮件中请写明以下内容:" & vbCr & vbLf & vbCr & vbLf & _
        Space(2) & "1. 购买的软件名称;" & vbCr & vbLf & _
        Space(2) & "2. 贵单位的名称,地址,联系人,电话,电子邮件;" & vbCr & vbLf & _
        Space(2) & "3. 汇款时间、汇款方式、金额、汇款人;" & vbCr & vbLf & _
        Space(2) & "4. 软件序列号(本界面下方红色字符串)." & vbCr & vbLf & vbCr & vbLf & _
        "三、我们收到您的电子邮件和汇款后，将在第一时间通过电子邮件" & vbCr & vbLf & _
        Space(4) & "或电话告知您注册码。" & vbCr & vbLf & vbCr & vbLf & _
        "四、您将收到的注册码输入下方的注册码框中，并点击注册按钮，" & vbCr & vbLf & _
        Space(4) & "即注册成功。" & vbCr & vbLf & vbCr & vbLf & _
        "注意: 您的序列号与计算机硬盘有关。如果您更换计算机硬盘，" & _
        Space(11) & "或重装操作系统,请将新的序列号通过电子邮件发送给我们，" & vbCr & vbLf & _
        Space(4) & "我们可以免费为您发放注册码一次。" & vbCr & vbLf

    End Sub

    Private Sub txtRegDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegDescription.GotFocus
        ' Sends focus straight to the register button so this instruction box never keeps focus.
        Me.btnReg.Focus()
    End Sub

    Private Sub txtRegMethod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegMethod.GotFocus
        Me.btnReg.Focus()
    End Sub


    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click

        ' A plain string equality, so the typed code must match the computed one exactly, with no
        ' trimming.
        If txtRegisterCode.Text = CalculateRegisterCode(txtHardDiskSerialNumber.Text) Then
            ' The code is saved as a system parameter before the in-memory flags are updated.
            setSystemParam(SystemParameter.LicenseCode, txtRegisterCode.Text)
            MsgBox("感谢您注册使用本软件!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "注册成功")
            txtRegisterCode.ReadOnly = True
            blnRegister = True

            strRegisterCode = txtRegisterCode.Text

            formMain.Text = "新天通用人力资源管理系统"

        Else

            ' On a mismatch nothing is saved and the code box stays editable for another attempt.
            MsgBox("注册码不正确!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "注册失败")

        End If

    End Sub

End Class
