Imports System.Reflection

'The jobs on saved places, through frmMain as the program joins it: the databases opened as Sub Main opens them, the
'form constructed but not shown (its Load ends the program behind the outdated check), and the controls' events raised.
Public Class JobTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets a fresh form.
    ''' </summary>
    Private ReadOnly Form As frmMain

    Public Sub New()
        OpenDatabases()
        ' The database files outlast each test, so saved places are wiped first.
        cnDao.Execute("Delete From Wa")
        Form = New frmMain
        ' Row yields one value per column, and the tests compare it with five-item arrays.
        Form.Grid.ColumnCount = 5
    End Sub

    ''' <summary>
    ''' Values fill T1 to T5 as title, address, type, phone and website; fewer than five values
    ''' throw.
    ''' </summary>
    Private Sub AddPlace(ParamArray Values() As String)
        Dim Rs As DAO.Recordset = cnDao.OpenRecordset("Select * From Wa")
        Rs.AddNew()
        For i As Integer = 0 To 4
            Rs.Fields("T" & i + 1).Value = Values(i)
        Next
        Rs.Update(1, False)
        Rs.Close()
    End Sub

    Private Sub Raise(Target As Object, Name As String, ParamArray Args() As Object)
        ' Invokes a non-public instance method by name, such as the protected OnClick that raises
        ' Click, or the form's GridLoad.
        Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, Args)
    End Sub

    'Raises the control's Click, answering each message box it shows from a timer on this thread; returns their texts.
    Private Function ClickAnswering(Target As Control) As List(Of String)
        Dim Texts As New List(Of String)
        ' A message box is modal and pumps messages on this thread, so this timer still ticks
        ' while Raise is blocked inside it.
        Using Answer As New Timer With {.Interval = 200}
            AddHandler Answer.Tick, Sub()
                                        ' The list is copied with ToList first, because closing a
                                        ' box removes it from OpenForms during the loop.
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                            Texts.Add(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                                            Box.Close()
                                        Next
                                    End Sub
            Answer.Start()
            Raise(Target, "OnClick", EventArgs.Empty)
        End Using
        Return Texts
    End Function

    Private Function Driver() As OpenQA.Selenium.Remote.RemoteWebDriver
        ' Reads frmMain's private ChromeDrv field; the failed search below expects it to stay
        ' Nothing.
        Return GetType(frmMain).GetField("ChromeDrv", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    Private Function Row(Index As Integer) As String()
        Return Form.Grid.Rows(Index).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    <Fact>
    Public Sub SavedPlacesListNewestFirstWithTheirCount()
        AddPlace("Alpha Cafe", "1 Main St", "Cafe", "555-0101", "alpha.example")
        AddPlace("Beta Bakery", "2 Main St", "Bakery", "555-0102", "beta.example")
        Raise(Form, "GridLoad")

        ' Beta was added last yet comes first, so the grid lists the newest place first.
        Assert.Equal({"Beta Bakery", "2 Main St", "Bakery", "555-0102", "beta.example"}, Row(0))
        Assert.Equal({"Alpha Cafe", "1 Main St", "Cafe", "555-0101", "alpha.example"}, Row(1))
        Assert.Equal("Total Record: 2", Form.lblTotal.Text)
    End Sub

    <Fact>
    Public Sub ClearAllDataEmptiesTheTableAndTheGrid()
        AddPlace("Alpha Cafe", "1 Main St", "Cafe", "555-0101", "alpha.example")
        Raise(Form, "GridLoad")
        Raise(Form.cmdDelete, "OnClick", EventArgs.Empty)

        Assert.Equal(0, cnDao.OpenRecordset("Select * From Wa").RecordCount)
        Assert.Equal(0, Form.Grid.Rows.Count)
        Assert.Equal("Total Record: 0", Form.lblTotal.Text)
    End Sub

    <Fact>
    Public Sub ExportPutsAHeaderAndEveryPlaceByTitleInTheSheet()
        ' Zeta is stored first but exported after Alpha, and its address, which holds a comma,
        ' stays one quoted field.
        AddPlace("Zeta Gym", "9 High St, Leeds", "Gym", "555-0109", "zeta.example")
        AddPlace("Alpha Cafe", "1 Main St", "Cafe", "555-0101", "alpha.example")
        ' The file is removed first so that the file read below is the one this export's workbook,
        ' Book1, wrote when it closed.
        IO.File.Delete("Book1.csv")
        Raise(Form.cmdExport, "OnClick", EventArgs.Empty)

        Assert.Equal({"""Title Name"",""Address"",""Type"",""Phone Number"",""Website""",
                      """Alpha Cafe"",""1 Main St"",""Cafe"",""555-0101"",""alpha.example""",
                      """Zeta Gym"",""9 High St, Leeds"",""Gym"",""555-0109"",""zeta.example"""}, IO.File.ReadAllLines("Book1.csv"))
    End Sub

    <Fact>
    Public Sub RegisterNowShowsTheProductKeyForm()
        Raise(Form.lblRegisterNow, "OnClick", EventArgs.Empty)

        Dim Shown As frmProductKey = Application.OpenForms.OfType(Of frmProductKey)().Single()
        Assert.True(Shown.Visible)
        Shown.Close()
    End Sub

    <Fact>
    Public Sub AnUpperCasedEncryptedDateReadsBack()
        ' The date becomes "20270131", eight characters and so 32 hex digits, which are read back
        ' four at a time.
        Assert.Equal(#1/31/2027#, DecryptDate(UCase(EncryptDate(#1/31/2027#, 11)), 11))
    End Sub

    <Fact>
    Public Sub GetDataStoresEachMatchingPlaceOfThePagesAskedThenStopQuitsTheBrowser()
        Form.cboCountry.SelectedItem = "India"
        Form.txtKeyWords.Text = "cafe"
        ' Without a city the click only shows this message, spelled as the form spells it, and
        ' starts no browser.
        Assert.Equal({"Firts Enter CityName"}, ClickAnswering(Form.cmdOpenWeb))
        Assert.Null(Driver())
        Assert.Equal(0, cnDao.OpenRecordset("Select * From Wa").RecordCount)

        Dim Server As Process = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GoogleSearch.exe") & " 8931") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Waiting for the server's first output line keeps requests from arriving before it
            ' listens.
            Server.StandardOutput.ReadLine()
            Environment.SetEnvironmentVariable("GOOGLE_URL", "http://127.0.0.1:8931")
            Form.txtCityName.Text = "Mumbai"
            Assert.Equal({"Data Has Been Successfully Collected."}, ClickAnswering(Form.cmdOpenWeb))

            Assert.Equal({"Cafe Juhu", "7 Juhu Tara Road, Mumbai,", "Cafe", "+91 22 5550 0106", "cafejuhu.example"}, Row(0))
            Assert.Equal({"Cafe Juhu", "Harbour View Cafe", "Chai Corner", "Sea Breeze Cafe"}, Enumerable.Range(0, Form.Grid.Rows.Count).Select(Function(i) Row(i)(0)))
            Assert.Equal("Total Record: 4", Form.lblTotal.Text)

            Raise(Form.cmdDelete, "OnClick", EventArgs.Empty)
            Form.txtFromPage.Text = "2"
            Assert.Equal({"Data Has Been Successfully Collected."}, ClickAnswering(Form.cmdOpenWeb))
            ' Four matches at three a page leave only the fourth for page 2. It is stored last,
            ' which is why it headed the grid above.
            Assert.Equal({"Cafe Juhu"}, Enumerable.Range(0, Form.Grid.Rows.Count).Select(Function(i) Row(i)(0)))

            Raise(Form.cmdClose, "OnClick", EventArgs.Empty)
            ' Selenium clears the session id when the driver quits, so a null id shows that
            ' cmdClose ended the browser.
            Assert.Null(Driver().SessionId)
        Finally
            ' The server is killed in Finally so that a failed assertion doesn't leave port 8931
            ' held.
            Server.Kill()
        End Try
    End Sub
End Class
