''' <summary>
''' Holds the program-wide state and the data access for employee records. That state covers
''' query-mode codes, the shared browse list, one add/update/browse flag per form, record structures
''' that forms pass around, and the single shared curEmployee. GetEmployee loads one Employee row
''' into curEmployee, forms edit it, and AddNewEmployeeToDatabase or UpdateEmployeeToDatabase write
''' it back. Their values are bound to ? placeholders by AddParameter, in placeholder order. The
''' update and the browse list depend on currentList being filled with row keys, with CurrentIndex
''' pointing into it. System options are read and written one column at a time by getSystemParam and
''' setSystemParam, and every statement here is built through CreateCommand.
''' </summary>
Module modPublic
    'public const
    Public Const NormalQuery As Integer = 1
    Public Const ContractQuery As Integer = 2

    'public var
    Public CurrentEmployeeNumber As String
    Public iProgressMax As Integer
    Public strCurUserName As String
    'current list's structure
    Public currentList As CurrentListInfo
    Public Structure CurrentListInfo
        Dim Count As Integer
        Dim CurrentIndex As Long
        ''' <summary>
        ''' Declared without a size, so it must be ReDim'd before any element is read; indexing an
        ''' unsized array raises an error.
        ''' </summary>
        Dim iEmployeeKeyIndex() As Integer
    End Structure
    'Current employee record's add ,update,browse status.
    Public Enum AddUpdateBrowseEmployee
        AddEmployee = 1
        UpdateEmployee = 2
        BrowseEmployee = 3
    End Enum
    ''' <summary>
    ''' An enum field starts at 0, which matches no member here, so a form's mode is unset until
    ''' something assigns AddEmployee, UpdateEmployee or BrowseEmployee.
    ''' </summary>
    Public EmployeeFormStatus As AddUpdateBrowseEmployee
    Public EmployeeRewardsStatus As AddUpdateBrowseEmployee
    Public EmployeeDemissionStatus As AddUpdateBrowseEmployee
    Public EmployeeTransferStatus As AddUpdateBrowseEmployee
    Public EmployeeTrainingStatus As AddUpdateBrowseEmployee
    Public EmployeeExperienceStatus As AddUpdateBrowseEmployee
    Public EmployeeSocietyRelationStatus As AddUpdateBrowseEmployee
    'All Employee Information
    Public Structure EmployeeNumberName
        Dim strEmployeeNumber As String
        Dim strEmployeeName As String
    End Structure
    ''' <summary>
    ''' Filled by GetAllEmployeeNumberAndName with one entry per Employee row, in reader order; a
    ''' null number or name is stored as a single space.
    ''' </summary>
    Public nowEmployeeNumberName() As EmployeeNumberName
    'Global structure used in many forms.
    Public gRewardsStructure As RewardsStructure
    Public gDemissionStructure As DemissionStructure
    Public gEmployeeTransferStructure As EmployeeTransferStructure
    Public gEmployeeExperienceStructure As EmployeeExperienceStructure
    Public gEmployeeSocietyRelationStructure As EmployeeSocietyRelationStructure
    Public gTrainingStructure As TrainingStructure

    'Statistic Class.
    Public Enum StatClass
        Sex = 1
        Married = 2
        Bachelor = 3
        Political = 4
        Department = 5
        Position = 6
        Title = 7
    End Enum
    Public eStatClass As StatClass


    'SystemOptions.
    'Company Name ,EmployeeName's age class and join years , system register code and so on.
    Public Enum SystemParameter
        CompanyName = 1
        AgeClass = 2
        JoinYears = 3
        LicenseCode = 4
        TryTimes = 5
    End Enum

    ''' <summary>
    ''' Appends an unnamed parameter. The ? placeholders are matched by position, so every caller
    ''' must add values in exactly the order the ? marks appear in its SQL text. A Nothing value is
    ''' replaced by an empty string, so it is stored as '' and never as NULL.
    ''' </summary>
    Friend Sub AddParameter(ByVal cmd As IDbCommand, ByVal value As Object)
        Dim param As IDbDataParameter = cmd.CreateParameter()
        If value Is Nothing Then value = ""
        param.Value = value
        cmd.Parameters.Add(param)
    End Sub

    ' Mono's DataGrid, unlike .NET's, keeps its selected rows when another table is bound to it,
    ' and its next click fails on one past the end of a shorter table: each fill unselects them
    ' before it binds.
    Friend Sub UnselectGridRows(ByVal grid As DataGrid)
        ' TryCast gives Nothing when the grid is bound to something other than a DataTable, or to
        ' nothing at all; in that case there is nothing to unselect.
        Dim table As DataTable = TryCast(grid.DataSource, DataTable)
        If table Is Nothing Then Exit Sub
        ' The loop runs over the rows of the table still bound, which is why this must be called
        ' before the new table is assigned.
        For i As Integer = 0 To table.Rows.Count - 1
            If grid.IsSelected(i) Then grid.UnSelect(i)
        Next
    End Sub

    ''' <summary>
    ''' Runs over every SystemOption row and keeps the chosen column, turning a database null into
    ''' "". With no rows, ret is never assigned and the function returns Nothing. On any error a
    ''' message box shows the error text and the function also returns Nothing.
    ''' </summary>
    Function getSystemParam(ByVal sysParam As SystemParameter) As String
        On Error GoTo catchError
        Dim sqlString As String = "select * from SystemOption"
        Dim cmd As IDbCommand = CreateCommand(sqlString)
        Dim rs As IDataReader = cmd.ExecuteReader()
        Dim ret As String
        While rs.Read()
            ' The Select sits inside the loop, so each row overwrites ret. For example, rows with
            ' CompanyName "A" then "B" return "B".
            Select Case sysParam
                Case SystemParameter.CompanyName
                    ' IIf evaluates both branches, so rs("CompanyName") is read even when it is
                    ' null; the chosen Object is converted to String on assignment.
                    ret = IIf(IsDBNull(rs("CompanyName")), "", rs("CompanyName"))
                Case SystemParameter.AgeClass
                    ret = IIf(IsDBNull(rs("AgeClass")), "", rs("AgeClass"))
                Case SystemParameter.JoinYears
                    ret = IIf(IsDBNull(rs("JoinYears")), "", rs("JoinYears"))
                Case SystemParameter.LicenseCode
                    ret = IIf(IsDBNull(rs("RegisterCode")), "", rs("RegisterCode"))
                Case SystemParameter.TryTimes
                    ret = IIf(IsDBNull(rs("TryTimes")), "", rs("TryTimes"))
                Case Else
                    ret = ""
            End Select
        End While
        rs.Close()
        getSystemParam = ret
        Exit Function
catchError:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "错误提示")
        Exit Function
    End Function
    ''' <summary>
    ''' Writes strValue into one SystemOption column. The UPDATE has no WHERE clause, so it sets
    ''' that column on every row of the table. An unrecognised parameter leaves the function before
    ''' any command is built. Under On Error Resume Next, errors are passed over and the function
    ''' returns Nothing either way.
    ''' </summary>
    Function setSystemParam(ByVal systemParam As SystemParameter, ByVal strValue As String)
        On Error Resume Next
        Dim SQLString As String
        Select Case systemParam
            Case SystemParameter.CompanyName
                SQLString = "update SystemOption set CompanyName=?"
            Case SystemParameter.AgeClass
                SQLString = "update SystemOption set AgeClass=?"
            Case SystemParameter.JoinYears
                SQLString = "update SystemOption set JoinYears=?"
            Case SystemParameter.LicenseCode
                SQLString = "update SystemOption set RegisterCode=?"
            Case SystemParameter.TryTimes
                SQLString = "update SystemOption set TryTimes=?"
            Case Else
                Exit Function
        End Select
        ' The single ? is bound to strValue; a Nothing value is stored as "" through AddParameter.
        Dim cmd As IDbCommand = CreateCommand(SQLString)
        AddParameter(cmd, strValue)
        cmd.ExecuteNonQuery()
    End Function
    'The Curent Employee Record

    'Method
    Public curEmployee As New clsEmployee
    ''' <summary>
    ''' Inserts curEmployee as a new Employee row, so curEmployee must be filled first. A failed
    ''' insert is shown and False returned.
    ''' </summary>
    Function AddNewEmployeeToDatabase() As Boolean
        ' Under On Error Resume Next, a failure on one line lets the next line run; if the Return
        ' line itself raises, the function ends with False, the Boolean default.
        On Error Resume Next
        Dim strSQL As String
        ' The first seven placeholders (eNumber through theTitle) are always bound; the rest of
        ' the VALUES list is assembled below.
        strSQL = "insert into Employee(eNumber,pName,EnglishName,Sex,Department,thePosition,theTitle,ComeDate,Birthday," & _
            "PersonalID,Status,Nationality,Birthplace,Married,Political,ForeignLanguage,PassportID,PassportDate,StrongSuit," & _
            "ContractNumber,ContractStartDate,ContractEndDate,Hukou,PicturePath,FirstBachelor,FirstSpecialty,FirstSchool," & _
            "FirstGraduationDate,SecondBachelor,SecondSpecialty,SecondSchool,SecondGraduationDate,ThirdBachelor,ThirdSpecialty," & _
            "ThirdSchool,ThirdGraduationDate,OtherEducation,Salary,SalaryBank,SalaryBankNumber,SocietyNumber,MedicalNumber," & _
            "HouseFundNumber,WelfareOther,HomeAddress,PostCode,MobilePhone,HomePhone,EmployeeEmail,ContactOther,EmployeeOther)" & _
            " values(?,?,?,?,?,?,?,"

        ' A blank date is written as the SQL literal NULL instead of a ?, and its AddParameter
        ' call below is skipped, so the placeholder and parameter counts stay equal. Trim treats
        ' Nothing and a single space as "". Example: ComeDate set and Birthday blank gives
        ' "?,NULL," and only ComeDate is bound.
        strSQL = strSQL & IIf(Trim(curEmployee.strComeDate) = "", "NULL", "?") & ","
        ' The eleven ? marks cover PersonalID through ContractNumber. PassportDate is among them
        ' and is always bound, so a blank one is sent as text rather than NULL.
        strSQL = strSQL & IIf(Trim(curEmployee.strBirthday) = "", "NULL", "?") & ",?,?,?,?,?,?,?,?,?,?,?,"
        ' The contract dates follow the same NULL-or-? rule as ComeDate and Birthday.
        strSQL = strSQL & IIf(Trim(curEmployee.strContractStartDate) = "", "NULL", "?") & "," & _
                 IIf(Trim(curEmployee.strContractEndDate) = "", "NULL", "?")
        ' Twenty-nine ? marks for Hukou through EmployeeOther. With all four optional dates
        ' present, that makes 51 placeholders, matching the 51 listed columns.
        strSQL = strSQL & ",?,?,?,?,?,?,?,?,?,?" & _
                ",?,?,?,?,?,?,?,?,?,?" & _
                ",?,?,?,?,?,?,?,?,?)"

        ' From here the AddParameter calls must follow the column list one for one; inserting a
        ' column means adding it at the same position in both the SQL and this sequence.
        Dim cmd As IDbCommand = CreateCommand(strSQL)
        AddParameter(cmd, curEmployee.strNumber)
        AddParameter(cmd, curEmployee.strName)
        AddParameter(cmd, curEmployee.strEnglishName)
        AddParameter(cmd, curEmployee.strSex)
        AddParameter(cmd, curEmployee.strDepartment)
        AddParameter(cmd, curEmployee.strPosition)
        AddParameter(cmd, curEmployee.strTitle)
        ' These conditions repeat the IIf tests used to build the SQL exactly; if the two ever
        ' differ, the values shift onto the wrong columns or the counts no longer match.
        If Trim(curEmployee.strComeDate) <> "" Then AddParameter(cmd, curEmployee.strComeDate)
        If Trim(curEmployee.strBirthday) <> "" Then AddParameter(cmd, curEmployee.strBirthday)
        AddParameter(cmd, curEmployee.strPersonalID)
        AddParameter(cmd, curEmployee.strStatus)
        AddParameter(cmd, curEmployee.strNationality)
        AddParameter(cmd, curEmployee.strBirthplace)
        AddParameter(cmd, curEmployee.strMarried)
        AddParameter(cmd, curEmployee.strPolitical)
        AddParameter(cmd, curEmployee.strForeignLanguage)
        AddParameter(cmd, curEmployee.strPassportID)
        AddParameter(cmd, curEmployee.strPassportDate)
        AddParameter(cmd, curEmployee.strStrongSuit)
        AddParameter(cmd, curEmployee.strContractNumber)
        ' The contract dates are bound only when present, again mirroring the SQL text.
        If Trim(curEmployee.strContractStartDate) <> "" Then AddParameter(cmd, curEmployee.strContractStartDate)
        If Trim(curEmployee.strContractEndDate) <> "" Then AddParameter(cmd, curEmployee.strContractEndDate)
        AddParameter(cmd, curEmployee.strHukou)
        AddParameter(cmd, curEmployee.strPicturePath)
        AddParameter(cmd, curEmployee.strFirstBachelor)
        AddParameter(cmd, curEmployee.strFirstSpecialty)
        AddParameter(cmd, curEmployee.strFirstSchool)
        ' The graduation dates are always bound, unlike the four optional dates, so an empty one
        ' is passed as "".
        AddParameter(cmd, curEmployee.strFirstGraduationDate)
        AddParameter(cmd, curEmployee.strSecondBachelor)
        AddParameter(cmd, curEmployee.strSecondSpecialty)
        AddParameter(cmd, curEmployee.strSecondSchool)
        AddParameter(cmd, curEmployee.strSecondGraduationDate)
        AddParameter(cmd, curEmployee.strThirdBachelor)
        AddParameter(cmd, curEmployee.strThirdSpecialty)
        AddParameter(cmd, curEmployee.strThirdSchool)
        AddParameter(cmd, curEmployee.strThirdGraduationDate)
        AddParameter(cmd, curEmployee.strOtherEducation)
        AddParameter(cmd, curEmployee.strSalary)
        AddParameter(cmd, curEmployee.strSalaryBank)
        AddParameter(cmd, curEmployee.strSalaryBankNumber)
        AddParameter(cmd, curEmployee.strSocietyNumber)
        AddParameter(cmd, curEmployee.strMedicalNumber)
        AddParameter(cmd, curEmployee.strHouseFundNumber)
        AddParameter(cmd, curEmployee.strWelfareOther)
        AddParameter(cmd, curEmployee.strHomeAddress)
        AddParameter(cmd, curEmployee.strPostCode)
        AddParameter(cmd, curEmployee.strMobilePhone)
        AddParameter(cmd, curEmployee.strHomePhone)
        AddParameter(cmd, curEmployee.strEmployeeEmail)
        AddParameter(cmd, curEmployee.strContactOther)
        AddParameter(cmd, curEmployee.strEmployeeOther)
        ' The Boolean returned is whatever ExecuteCommand reports for the command.
        Return ExecuteCommand(cmd)

    End Function
    ''' <summary>
    ''' Writes curEmployee over the Employee row at the current list position. A failed update is
    ''' shown and False returned.
    ''' </summary>
    Function UpdateEmployeeToDatabase() As Boolean
        On Error Resume Next
        Dim strSQL As String
        ' The SET list keeps the insert's column order, so the binding sequence below is identical
        ' to the one in AddNewEmployeeToDatabase.
        strSQL = "update Employee set eNumber=?,pName=?,EnglishName=?,Sex=?,Department=?,thePosition=?,theTitle=?,"

        ' The same rule as the insert: a blank date becomes "col=NULL," with no parameter, and a
        ' present one becomes "col=?," with a parameter.
        strSQL = strSQL & IIf(Trim(curEmployee.strComeDate) = "", "ComeDate=NULL,", "ComeDate=?,") & _
                 IIf(Trim(curEmployee.strBirthday) = "", "Birthday=NULL,", "Birthday=?,") & _
                "PersonalID=?,Status=?,Nationality=?,Birthplace=?,Married=?,Political=?,ForeignLanguage=?," & _
                "PassportID=?,PassportDate=?,StrongSuit=?,ContractNumber=?,"
        strSQL = strSQL & IIf(Trim(curEmployee.strContractStartDate) = "", "ContractStartDate=NULL,", _
            "ContractStartDate=?,") & _
                    IIf(Trim(curEmployee.strContractEndDate) = "", "ContractEndDate=NULL,", _
            "ContractEndDate=?,")
        ' The row key is concatenated as text from currentList, so it adds no placeholder.
        ' Example: iEmployeeKeyIndex = {12, 40, 7} with CurrentIndex 1 gives "where KeyIndex=40".
        strSQL = strSQL & "Hukou=?,PicturePath=?,FirstBachelor=?,FirstSpecialty=?,FirstSchool=?,FirstGraduationDate=?," & _
            "SecondBachelor=?,SecondSpecialty=?,SecondSchool=?,SecondGraduationDate=?,ThirdBachelor=?,ThirdSpecialty=?," & _
            "ThirdSchool=?,ThirdGraduationDate=?,OtherEducation=?,Salary=?,SalaryBank=?,SalaryBankNumber=?,SocietyNumber=?," & _
            "MedicalNumber=?,HouseFundNumber=?,WelfareOther=?,HomeAddress=?,PostCode=?,MobilePhone=?,HomePhone=?," & _
            "EmployeeEmail=?,ContactOther=?,EmployeeOther=? where KeyIndex=" & currentList.iEmployeeKeyIndex(currentList.CurrentIndex)

        ' Binding order and conditions match the SET list above, one AddParameter for each ?.
        Dim cmd As IDbCommand = CreateCommand(strSQL)
        AddParameter(cmd, curEmployee.strNumber)
        AddParameter(cmd, curEmployee.strName)
        AddParameter(cmd, curEmployee.strEnglishName)
        AddParameter(cmd, curEmployee.strSex)
        AddParameter(cmd, curEmployee.strDepartment)
        AddParameter(cmd, curEmployee.strPosition)
        AddParameter(cmd, curEmployee.strTitle)
        If Trim(curEmployee.strComeDate) <> "" Then AddParameter(cmd, curEmployee.strComeDate)
        If Trim(curEmployee.strBirthday) <> "" Then AddParameter(cmd, curEmployee.strBirthday)
        AddParameter(cmd, curEmployee.strPersonalID)
        AddParameter(cmd, curEmployee.strStatus)
        AddParameter(cmd, curEmployee.strNationality)
        AddParameter(cmd, curEmployee.strBirthplace)
        AddParameter(cmd, curEmployee.strMarried)
        AddParameter(cmd, curEmployee.strPolitical)
        AddParameter(cmd, curEmployee.strForeignLanguage)
        AddParameter(cmd, curEmployee.strPassportID)
        AddParameter(cmd, curEmployee.strPassportDate)
        AddParameter(cmd, curEmployee.strStrongSuit)
        AddParameter(cmd, curEmployee.strContractNumber)
        If Trim(curEmployee.strContractStartDate) <> "" Then AddParameter(cmd, curEmployee.strContractStartDate)
        If Trim(curEmployee.strContractEndDate) <> "" Then AddParameter(cmd, curEmployee.strContractEndDate)
        AddParameter(cmd, curEmployee.strHukou)
        AddParameter(cmd, curEmployee.strPicturePath)
        AddParameter(cmd, curEmployee.strFirstBachelor)
        AddParameter(cmd, curEmployee.strFirstSpecialty)
        AddParameter(cmd, curEmployee.strFirstSchool)
        AddParameter(cmd, curEmployee.strFirstGraduationDate)
        AddParameter(cmd, curEmployee.strSecondBachelor)
        AddParameter(cmd, curEmployee.strSecondSpecialty)
        AddParameter(cmd, curEmployee.strSecondSchool)
        AddParameter(cmd, curEmployee.strSecondGraduationDate)
        AddParameter(cmd, curEmployee.strThirdBachelor)
        AddParameter(cmd, curEmployee.strThirdSpecialty)
        AddParameter(cmd, curEmployee.strThirdSchool)
        AddParameter(cmd, curEmployee.strThirdGraduationDate)
        AddParameter(cmd, curEmployee.strOtherEducation)
        AddParameter(cmd, curEmployee.strSalary)
        AddParameter(cmd, curEmployee.strSalaryBank)
        AddParameter(cmd, curEmployee.strSalaryBankNumber)
        AddParameter(cmd, curEmployee.strSocietyNumber)
        AddParameter(cmd, curEmployee.strMedicalNumber)
        AddParameter(cmd, curEmployee.strHouseFundNumber)
        AddParameter(cmd, curEmployee.strWelfareOther)
        AddParameter(cmd, curEmployee.strHomeAddress)
        AddParameter(cmd, curEmployee.strPostCode)
        AddParameter(cmd, curEmployee.strMobilePhone)
        AddParameter(cmd, curEmployee.strHomePhone)
        AddParameter(cmd, curEmployee.strEmployeeEmail)
        AddParameter(cmd, curEmployee.strContactOther)
        AddParameter(cmd, curEmployee.strEmployeeOther)
        Return ExecuteCommand(cmd)

    End Function
    ''' <summary>
    ''' Loads the Employee row with the given KeyIndex into curEmployee; if no row matches,
    ''' curEmployee keeps the previous record's values. The function returns Nothing.
    ''' </summary>
    Function GetEmployee(ByVal iEmployeeKeyIndex As Integer)
        On Error Resume Next
        Dim strSQL As String
        strSQL = "select * from Employee where KeyIndex=" & iEmployeeKeyIndex
        Dim cmd As IDbCommand = CreateCommand(strSQL)
        Dim rs As IDataReader = cmd.ExecuteReader
        While rs.Read()
            'Read data from database.
            curEmployee.strNumber = rs("eNumber")
            ' A null column becomes a single space rather than "". The add and update functions
            ' Trim it back to "", so a date that was null is written back as NULL.
            curEmployee.strName = IIf(IsDBNull(rs("pName")), Space(1), rs("pName"))
            curEmployee.strEnglishName = IIf(IsDBNull(rs("EnglishName")), Space(1), rs("EnglishName"))
            curEmployee.strSex = IIf(IsDBNull(rs("Sex")), Space(1), rs("Sex"))
            curEmployee.strDepartment = IIf(IsDBNull(rs("Department")), Space(1), rs("Department"))
            curEmployee.strPosition = IIf(IsDBNull(rs("thePosition")), Space(1), rs("thePosition"))
            curEmployee.strTitle = IIf(IsDBNull(rs("theTitle")), Space(1), rs("theTitle"))
            ' A date column comes back as a date value and is converted to String on assignment,
            ' so its text form follows the conversion's formatting rather than the stored form.
            curEmployee.strComeDate = IIf(IsDBNull(rs("ComeDate")), Space(1), rs("ComeDate"))
            curEmployee.strBirthday = IIf(IsDBNull(rs("Birthday")), Space(1), rs("Birthday"))
            curEmployee.strPersonalID = IIf(IsDBNull(rs("PersonalID")), Space(1), rs("PersonalID"))
            curEmployee.strStatus = IIf(IsDBNull(rs("Status")), Space(1), rs("Status"))
            curEmployee.strNationality = IIf(IsDBNull(rs("Nationality")), Space(1), rs("Nationality"))
            curEmployee.strBirthplace = IIf(IsDBNull(rs("BirthPlace")), Space(1), rs("BirthPlace"))
            curEmployee.strMarried = IIf(IsDBNull(rs("Married")), Space(1), rs("Married"))
            curEmployee.strPolitical = IIf(IsDBNull(rs("Political")), Space(1), rs("Political"))
            curEmployee.strForeignLanguage = IIf(IsDBNull(rs("ForeignLanguage")), Space(1), rs("ForeignLanguage"))
            curEmployee.strPassportID = IIf(IsDBNull(rs("PassportID")), Space(1), rs("PassportID"))
            curEmployee.strPassportDate = IIf(IsDBNull(rs("PassportDate")), Space(1), rs("PassportDate"))
            curEmployee.strStrongSuit = IIf(IsDBNull(rs("StrongSuit")), Space(1), rs("StrongSuit"))
            curEmployee.strContractNumber = IIf(IsDBNull(rs("ContractNumber")), Space(1), rs("ContractNumber"))
            curEmployee.strContractStartDate = IIf(IsDBNull(rs("ContractStartDate")), Space(1), rs("ContractStartDate"))
            curEmployee.strContractEndDate = IIf(IsDBNull(rs("ContractEndDate")), Space(1), rs("ContractEndDate"))
            curEmployee.strHukou = IIf(IsDBNull(rs("Hukou")), Space(1), rs("Hukou"))
            curEmployee.strPicturePath = IIf(IsDBNull(rs("PicturePath")), Space(1), rs("PicturePath"))
            curEmployee.strFirstBachelor = IIf(IsDBNull(rs("FirstBachelor")), Space(1), rs("FirstBachelor"))
            curEmployee.strFirstSpecialty = IIf(IsDBNull(rs("FirstSpecialty")), Space(1), rs("FirstSpecialty"))
            curEmployee.strFirstSchool = IIf(IsDBNull(rs("FirstSchool")), Space(1), rs("FirstSchool"))
            curEmployee.strFirstGraduationDate = IIf(IsDBNull(rs("FirstGraduationDate")), Space(1), rs("FirstGraduationDate"))
            curEmployee.strSecondBachelor = IIf(IsDBNull(rs("SecondBachelor")), Space(1), rs("SecondBachelor"))
            curEmployee.strSecondSpecialty = IIf(IsDBNull(rs("SecondSpecialty")), Space(1), rs("SecondSpecialty"))
            curEmployee.strSecondSchool = IIf(IsDBNull(rs("SecondSchool")), Space(1), rs("SecondSchool"))
            curEmployee.strSecondGraduationDate = IIf(IsDBNull(rs("SecondGraduationDate")), Space(1), rs("SecondGraduationDate"))
            curEmployee.strThirdBachelor = IIf(IsDBNull(rs("ThirdBachelor")), Space(1), rs("ThirdBachelor"))
            curEmployee.strThirdSpecialty = IIf(IsDBNull(rs("ThirdSpecialty")), Space(1), rs("ThirdSpecialty"))
            curEmployee.strThirdSchool = IIf(IsDBNull(rs("ThirdSchool")), Space(1), rs("ThirdSchool"))
            curEmployee.strThirdGraduationDate = IIf(IsDBNull(rs("ThirdGraduationDate")), Space(1), rs("ThirdGraduationDate"))
            curEmployee.strOtherEducation = IIf(IsDBNull(rs("OtherEducation")), Space(1), rs("OtherEducation"))
            curEmployee.strSalary = IIf(IsDBNull(rs("Salary")), Space(1), rs("Salary"))
            curEmployee.strSalaryBank = IIf(IsDBNull(rs("SalaryBank")), Space(1), rs("SalaryBank"))
            curEmployee.strSalaryBankNumber = IIf(IsDBNull(rs("SalaryBankNumber")), Space(1), rs("SalaryBankNumber"))
            curEmployee.strSocietyNumber = IIf(IsDBNull(rs("SocietyNumber")), Space(1), rs("SocietyNumber"))
            curEmployee.strMedicalNumber = IIf(IsDBNull(rs("MedicalNumber")), Space(1), rs("MedicalNumber"))
            curEmployee.strHouseFundNumber = IIf(IsDBNull(rs("HouseFundNumber")), Space(1), rs("HouseFundNumber"))
            curEmployee.strWelfareOther = IIf(IsDBNull(rs("WelfareOther")), Space(1), rs("WelfareOther"))
            curEmployee.strHomeAddress = IIf(IsDBNull(rs("HomeAddress")), Space(1), rs("HomeAddress"))
            curEmployee.strPostCode = IIf(IsDBNull(rs("PostCode")), Space(1), rs("PostCode"))
            curEmployee.strMobilePhone = IIf(IsDBNull(rs("MobilePhone")), Space(1), rs("MobilePhone"))
            curEmployee.strHomePhone = IIf(IsDBNull(rs("HomePhone")), Space(1), rs("HomePhone"))
            curEmployee.strEmployeeEmail = IIf(IsDBNull(rs("EmployeeEmail")), Space(1), rs("EmployeeEmail"))
            curEmployee.strContactOther = IIf(IsDBNull(rs("ContactOther")), Space(1), rs("ContactOther"))
            curEmployee.strEmployeeOther = IIf(IsDBNull(rs("EmployeeOther")), Space(1), rs("EmployeeOther"))
        End While
        rs.Close()
    End Function
    ''' <summary>
    ''' Removes the Employee row with the given KeyIndex. A failure is shown.
    ''' </summary>
    Function DeleteEmployee(ByVal iEmployeeKeyIndex As Integer)
        On Error Resume Next
        Dim SQLString As String
        SQLString = "delete * from Employee where KeyIndex=" & iEmployeeKeyIndex
        Dim cmd As IDbCommand = CreateCommand(SQLString)
        ' The result of ExecuteCommand is discarded here, and the function returns Nothing.
        ExecuteCommand(cmd)
    End Function
    ''' <summary>
    ''' A data reader cannot report its row count up front, so the same command runs twice: once to
    ''' count the rows and once to fill the array.
    ''' </summary>
    Public Sub GetAllEmployeeNumberAndName()
        On Error Resume Next
        'Get All Employee Number and Name
        'Used in form(Transfer record,Training record,Rewards record etc)
        Dim sqlString As String
        sqlString = "select * from Employee"
        Dim cmd As IDbCommand = CreateCommand(sqlString)
        Dim rs As IDataReader = cmd.ExecuteReader
        Dim count As Integer
        Dim i As Integer
        count = 0
        While rs.Read
            count = count + 1
        End While
        rs.Close()
        ' ReDim without Preserve drops any earlier entries. An upper bound of count - 1 gives
        ' exactly count slots: three rows give indices 0 to 2, and zero rows give an empty array.
        ReDim nowEmployeeNumberName(count - 1)
        ' The command is executed again for the second pass, after the first reader has been
        ' closed.
        rs = cmd.ExecuteReader
        i = 0
        While rs.Read()
            'ReadData.
            nowEmployeeNumberName(i).strEmployeeNumber = IIf(IsDBNull(rs("eNumber")), Space(1), rs("eNumber"))
            nowEmployeeNumberName(i).strEmployeeName = IIf(IsDBNull(rs("pName")), Space(1), rs("pName"))
            i = i + 1
        End While
        rs.Close()
    End Sub
    'Rewards Record structure
    'Used in global function use and form'records: rewards,transfer,demission,training etc.
    Public Structure RewardsStructure
        ''' <summary>
        ''' Every field besides iKeyIndex is a String, so dates and reasons travel as text, and any
        ''' conversion is left to the code that reads them.
        ''' </summary>
        Dim iKeyIndex As Integer
        Dim strEmployeeNumber As String
        Dim strEmployeeName As String
        Dim strRewardsDate As String
        Dim strRewardsReason As String
        Dim strRewardsHow As String
        Dim strOther As String
    End Structure
    'Demission Record Structure
    'Used in global function use and form'records: rewards,transfer,demission,training etc.
    Public Structure DemissionStructure
        Dim iKeyIndex As Integer
        Dim strEmployeeNumber As String
        Dim strEmployeeName As String
        Dim strDemissionDate As String
        Dim strDemissionReason As String
        Dim strOther As String
    End Structure

    'Transfer Record Structure
    'Used in global function use and form'records: rewards,transfer,demission,training etc.
    Public Structure EmployeeTransferStructure
        Dim iKeyIndex As Integer
        Dim strEmployeeNumber As String
        Dim strEmployeeName As String
        Dim strTransferDate As String
        Dim strTransferReason As String
        Dim strOriginalDepartment As String
        Dim strTransferDepartment As String
        Dim strOriginalPosition As String
        Dim strTransferPosition As String
        Dim strOther As String
    End Structure
    'Eployee Experience Structure
    'Used in global function use and form'records:EmployeeExperienceStructure
    Public Structure EmployeeExperienceStructure
        ''' <summary>
        ''' This structure has no employee name field, unlike the rewards, demission and transfer
        ''' structures.
        ''' </summary>
        Dim iKeyIndex As Integer
        Dim strEmployeeNumber As String
        Dim strStartDate As String
        Dim strEndDate As String
        Dim strCompany As String
        Dim strDepartment As String
        Dim strPosition As String
        Dim strDuty As String
        Dim strOther As String
    End Structure
    'Employee Society Relation Record Structure
    Public Structure EmployeeSocietyRelationStructure
        Dim iKeyIndex As Integer
        Dim strEmployeeNumber As String
        Dim strName As String
        Dim strRelation As String
        Dim strCompany As String
        Dim strDepartment As String
        Dim strPosition As String
        Dim strContact As String
        Dim strOther As String
    End Structure
    'Training Record Structure
    Public Structure TrainingStructure
        ''' <summary>
        ''' This structure has no employee number field, and the fee is held as a String like the
        ''' dates.
        ''' </summary>
        Dim iKeyIndex As Integer
        Dim strTrainingName As String
        Dim strTrainingProvider As String
        Dim strTrainingContent As String
        Dim strTrainingMode As String
        Dim strTrainingStartDate As String
        Dim strTrainingStopDate As String
        Dim strTrainingFee As String
        Dim strTrainingOther As String
    End Structure
End Module
