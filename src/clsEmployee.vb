'员工记录：modPublic.curEmployee 保存当前员工的全部字段
Public Class clsEmployee
    ''' <summary>
    ''' Every field, including the dates and the salary, is a public String. Values are therefore
    ''' kept as text, and clearAllField can set each one to an empty string.
    ''' </summary>
    Public strNumber As String
    Public strName As String
    Public strEnglishName As String
    Public strSex As String
    Public strDepartment As String
    Public strPosition As String
    Public strTitle As String
    Public strComeDate As String
    Public strBirthday As String
    Public strPersonalID As String
    Public strStatus As String
    Public strNationality As String
    Public strBirthplace As String
    Public strMarried As String
    Public strPolitical As String
    Public strForeignLanguage As String
    Public strPassportID As String
    Public strPassportDate As String
    Public strStrongSuit As String
    Public strContractNumber As String
    Public strContractStartDate As String
    Public strContractEndDate As String
    Public strHukou As String
    Public strPicturePath As String
    Public strFirstBachelor As String
    Public strFirstSpecialty As String
    Public strFirstSchool As String
    Public strFirstGraduationDate As String
    Public strSecondBachelor As String
    Public strSecondSpecialty As String
    Public strSecondSchool As String
    Public strSecondGraduationDate As String
    Public strThirdBachelor As String
    Public strThirdSpecialty As String
    Public strThirdSchool As String
    Public strThirdGraduationDate As String
    Public strOtherEducation As String
    Public strSalary As String
    Public strSalaryBank As String
    Public strSalaryBankNumber As String
    Public strSocietyNumber As String
    Public strMedicalNumber As String
    Public strHouseFundNumber As String
    Public strWelfareOther As String
    Public strHomeAddress As String
    Public strPostCode As String
    Public strMobilePhone As String
    Public strHomePhone As String
    Public strEmployeeEmail As String
    Public strContactOther As String
    Public strEmployeeOther As String

    '清空所传入员工记录的全部字段
    Public Sub clearAllField(ByVal emp As clsEmployee)
        ' GetFields returns the public fields declared here. The target is the emp argument rather
        ' than Me, and the browse handlers pass curEmployee to itself. A public field of any type
        ' other than String would make SetValue throw, since an empty string cannot be stored in
        ' it.
        For Each field As System.Reflection.FieldInfo In GetType(clsEmployee).GetFields()
            ' Each field ends up as "" rather than Nothing, so a later comparison against ""
            ' treats a cleared field as empty.
            field.SetValue(emp, "")
        Next
    End Sub
End Class
