-- 人事数据库：表结构与初始数据。日期以程序写入的文本（当前区域的短日期）保存。
CREATE TABLE SystemOption(CompanyName TEXT, AgeClass TEXT, JoinYears TEXT, RegisterCode TEXT, TryTimes TEXT);
INSERT INTO SystemOption VALUES('', '', '', '', '30');
CREATE TABLE UserList(UserName TEXT, ePassword TEXT);
INSERT INTO UserList VALUES('Admin', '');
CREATE TABLE Department(DepartmentOrder TEXT, DepartmentName TEXT);
CREATE TABLE ePosition(PositionOrder TEXT, PositionName TEXT);
CREATE TABLE Title(TitleOrder TEXT, TitleName TEXT);
CREATE TABLE Employee(KeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, eNumber TEXT, pName TEXT, EnglishName TEXT, Sex TEXT,
    Department TEXT, thePosition TEXT, theTitle TEXT, ComeDate TEXT, Birthday TEXT, PersonalID TEXT, Status TEXT,
    Nationality TEXT, Birthplace TEXT, Married TEXT, Political TEXT, ForeignLanguage TEXT, PassportID TEXT,
    PassportDate TEXT, StrongSuit TEXT, ContractNumber TEXT, ContractStartDate TEXT, ContractEndDate TEXT, Hukou TEXT,
    PicturePath TEXT, FirstBachelor TEXT, FirstSpecialty TEXT, FirstSchool TEXT, FirstGraduationDate TEXT,
    SecondBachelor TEXT, SecondSpecialty TEXT, SecondSchool TEXT, SecondGraduationDate TEXT, ThirdBachelor TEXT,
    ThirdSpecialty TEXT, ThirdSchool TEXT, ThirdGraduationDate TEXT, OtherEducation TEXT, Salary TEXT, SalaryBank TEXT,
    SalaryBankNumber TEXT, SocietyNumber TEXT, MedicalNumber TEXT, HouseFundNumber TEXT, WelfareOther TEXT,
    HomeAddress TEXT, PostCode TEXT, MobilePhone TEXT, HomePhone TEXT, EmployeeEmail TEXT, ContactOther TEXT,
    EmployeeOther TEXT);
CREATE TABLE WorkExperience(ExperienceKeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeNumber TEXT, StartDate TEXT,
    EndDate TEXT, Company TEXT, Department TEXT, thePosition TEXT, Duty TEXT, Other TEXT);
CREATE TABLE SocietyRelation(KeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeNumber TEXT, sName TEXT, Relation TEXT,
    Company TEXT, Department TEXT, thePosition TEXT, Contact TEXT, Other TEXT);
CREATE TABLE RewardsPunishment(RewardsKeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeNumber TEXT, pName TEXT,
    RewardsDate TEXT, WhyRewards TEXT, HowRewards TEXT, Other TEXT);
CREATE TABLE Demission(DemissionKeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeNumber TEXT, pName TEXT,
    DemissionDate TEXT, DemissionReason TEXT, Other TEXT);
CREATE TABLE EmployeeTransfer(TransferKeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeNumber TEXT, pName TEXT,
    TransferDate TEXT, TransferReason TEXT, OriginalDepartment TEXT, TransferDepartment TEXT, OriginalPosition TEXT,
    TransferPosition TEXT, Other TEXT);
CREATE TABLE Training(TrainingKeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, TrainingName TEXT, TrainingProvider TEXT,
    TrainingContent TEXT, TrainingMode TEXT, TrainingStartDate TEXT, TrainingStopDate TEXT, TrainingFee TEXT,
    TrainingOther TEXT);
CREATE TABLE Trainee(KeyIndex INTEGER PRIMARY KEY AUTOINCREMENT, TrainingIndex INTEGER, EmployeeNumber TEXT,
    EmployeeName TEXT, TrainingResult TEXT, TrainingFee TEXT, Other TEXT);
