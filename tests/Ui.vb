Imports System.Collections.Concurrent
Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' Test helpers: every test runs its work on one UI thread (the program's forms are module
''' globals), message boxes are answered and their texts kept, scripted steps run inside modal
''' loops, and each test gets a fresh database made from NORROLIA.sql beside the test host.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of Func(Of Boolean), Action))

    ' Queues a step that runs on the UI thread, in its turn, once the condition holds: typically
    ' once the window it works on is shown, even inside a modal loop.
    Public Sub [When](ByVal condition As Func(Of Boolean), ByVal action As Action)
        Steps.Enqueue(New KeyValuePair(Of Func(Of Boolean), Action)(condition, action))
    End Sub

    ' Runs the action on the UI thread with a fresh database and no forms left open.
    Public Sub Run(ByVal action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         Reset()
                         Try
                             action()
                         Finally
                             If stepFailure IsNot Nothing Then Throw New Exception(stepFailure.ToString(), stepFailure)
                         End Try
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(60000) Then Throw New TimeoutException("the UI thread did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    Private stepFailure As Exception

    Private Sub Pump()
        ' An exception in an event handler would make Mono close every window; it fails the test.
        AddHandler Application.ThreadException, Sub(sender, e) stepFailure = e.Exception
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        For Each action As Action In work.GetConsumingEnumerable()
            action()
        Next
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' After a failed step the modal windows are closed, so that the test ends and reports it.
            If stepFailure IsNot Nothing AndAlso f.Modal AndAlso f.Visible Then f.DialogResult = DialogResult.Cancel
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Return
            End If
        Next
        ' A step may open a modal window; it runs from a timer of its own so this one goes on.
        If Steps.Count > 0 AndAlso Steps.Peek().Key.Invoke() Then
            Dim stepAction As Action = Steps.Dequeue().Value
            Dim once As New System.Windows.Forms.Timer With {.Interval = 1}
            AddHandler once.Tick, Sub()
                                      once.Stop()
                                      Try
                                          stepAction()
                                      Catch ex As Exception
                                          stepFailure = ex
                                      End Try
                                  End Sub
            once.Start()
        End If
    End Sub

    ' Shows the main window modally, as frmLogin does, runs the action inside its modal loop, then
    ' closes it.
    Public Sub InMainWindow(ByVal action As Action)
        Dim failure As Exception = Nothing
        [When](Function() formMain.Visible, Sub()
                                               Wait()
                                               Try
                                                   action()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                               formMain.DialogResult = DialogResult.Cancel
                                           End Sub)
        formMain.ShowDialog()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ' Lets the forms handle what is waiting (loads, paints, message boxes) for a moment.
    Public Sub Wait(Optional ByVal milliseconds As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Application.RaiseIdle(EventArgs.Empty)
            Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' The program's global windows, new for each test as at the program's start.
        formMain = New frmMain
        formEmployee = New frmEmployee
        formRewardsPunishmentList = New frmRewardsPunishmentList
        formTrainingList = New frmTrainingList
        formTraining = New frmTraining
        formDemissionList = New frmDemissionList
        formEmployeeTransferList = New frmEmployeeTransferList
        formUser = New frmUser
        formEmployeeExportExcel = New frmEmployeeExportExcel
        formWorkExperience = New frmWorkExperience
        formSocialRelation = New frmSocialRelation
        formSoftwareRegister = New frmSoftwareRegister
        blnRegister = False
        strDataGridQuery = Nothing
        Messages.Clear()
        stepFailure = Nothing
        For Each book As String In Directory.GetFiles(Directory.GetCurrentDirectory(), "Book*.txt")
            System.IO.File.Delete(book)
        Next
        Answers.Clear()
        Steps.Clear()
        CloseDatabase()
        Dim file As String = Path.Combine(Application.StartupPath, "NORROLIA.mdb")
        If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
        Using connection As New SqliteConnection("Data Source=" & file)
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = System.IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NORROLIA.sql"))
                command.ExecuteNonQuery()
            End Using
        End Using
        ' Opened as frmLogin opens it.
        connStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Jet OLEDB:Database Password=" & strDatabasePassword
        CreateDataConnection()
    End Sub

    ' Runs SQL straight against the test's database, to put rows in or read them back.
    Public Function Sql(ByVal text As String) As DataTable
        Dim table As New DataTable()
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Application.StartupPath, "NORROLIA.mdb"))
            connection.Open()
            Using command As SqliteCommand = connection.CreateCommand()
                command.CommandText = text
                table.Load(command.ExecuteReader())
            End Using
        End Using
        Return table
    End Function

    ' Makes the database refuse those writes to the table, as a locked or failing database does.
    Public Sub Refuse(ByVal table As String, ByVal ParamArray actions() As String)
        For Each action As String In actions
            Sql("create trigger refuse_" & action & "_" & table & " before " & action & " on " & table & " begin select raise(abort,'refused'); end")
        Next
    End Sub

    ' The rows of the sheet the last export wrote (BookN.txt with the highest N).
    Public Function LastBook() As String()()
        Dim books = Directory.GetFiles(Directory.GetCurrentDirectory(), "Book*.txt").OrderBy(Function(f) CInt(Path.GetFileNameWithoutExtension(f).Substring(4)))
        Return System.IO.File.ReadAllLines(books.Last()).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function

    ' Puts an employee in (dates as the program writes them, e.g. 2026/3/5) and returns its key.
    Public Function AddEmployee(ByVal number As String, ByVal name As String, Optional ByVal department As String = "研发部", Optional ByVal status As String = "在职", Optional ByVal more As String = "") As Integer
        Sql("insert into Employee(eNumber,pName,Department,Status) values('" & number & "','" & name & "','" & department & "','" & status & "')")
        Dim key As Integer = CInt(Sql("select max(KeyIndex) from Employee").Rows(0)(0))
        If more <> "" Then Sql("update Employee set " & more & " where KeyIndex=" & key)
        Return key
    End Function

    ' A mouse press on a grid cell, as the user's click reaches the form's MouseDown handler.
    Public Sub ClickCell(ByVal grid As DataGrid, ByVal row As Integer, ByVal column As Integer)
        Dim cell As Rectangle = grid.GetCellBounds(row, column)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + cell.Height \ 2, 0)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {args})
    End Sub

    ' Whether the screen shows the control as it paints itself when asked to paint again.
    Public Function ShowsItsState(ByVal control As Control) As Boolean
        Dim screen As Func(Of Bitmap) = Function()
                                            Wait()
                                            Dim shot As New Bitmap(control.Width, control.Height)
                                            Graphics.FromImage(shot).CopyFromScreen(control.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                                            Return shot
                                        End Function
        Dim before As Bitmap = screen()
        control.Invalidate()
        Dim after As Bitmap = screen()
        Return Enumerable.Range(0, before.Width * before.Height).All(Function(i) before.GetPixel(i Mod before.Width, i \ before.Width) = after.GetPixel(i Mod before.Width, i \ before.Width))
    End Function

    ' The window of that kind now shown, or Nothing.
    Public Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso Not f.IsDisposed)
    End Function

    ' Queues steps for the dialog of that kind, once it is shown (in its modal loop if it has one).
    Public Sub InDialog(Of T As Form)(ByVal action As Action(Of T))
        [When](Function() Shown(Of T)() IsNot Nothing, Sub() action(Shown(Of T)()))
    End Sub

    ' Chooses a query field and value on a list window and runs the query.
    Public Sub Query(ByVal field As ComboBox, ByVal value As ComboBox, ByVal query As Button, ByVal fieldText As String, ByVal valueText As String)
        field.SelectedItem = fieldText
        value.Text = valueText
        query.PerformClick()
    End Sub

    ' The column of the table a grid shows, as text.
    Public Function Column(ByVal grid As DataGrid, ByVal name As String) As String()
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))).ToArray()
    End Function
End Module
