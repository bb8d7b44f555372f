Imports OpenQA.Selenium
Imports System.Threading
Imports OpenQA.Selenium.Chrome
Imports HtmlAgilityPack
Imports Newtonsoft.Json

''' <summary>
''' Drives a Chrome browser through Selenium to run a local-business search built from keyword,
''' country and city. It clicks each result card on a chosen range of result pages, reads the title,
''' phone, address, type and website from the detail panel, and appends each record to the Wa table
''' through the shared cnDao connection, reloading the grid after every insert. cmdOpenWeb_Click
''' must call Open_Browser before GetScrapData, because the scrape reads the driver that
''' Open_Browser creates and points at the search. On load, stored and server-supplied renewal dates
''' are read and compared: the form either hides its main panel and shows frmAMCKey, or checks
''' registration against an encoded board serial and then builds the grid. Export copies the Wa
''' table into a new Excel workbook.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Single driver shared by the browser, scraping, wait and close handlers. It is Nothing until
    ''' the first search, and each new search quits the previous instance first, so only one Chrome
    ''' window is driven at a time.
    ''' </summary>
    Private ChromeDrv As ChromeDriver
    Public IsDemoMode As Boolean
    Public DelayStart As Integer
    Public DelayEnd As Integer
    ''' <summary>
    ''' Builds the query "keywords,country,city", escapes it so commas and spaces survive in the
    ''' query string, and navigates to the search page with the local-results and English-language
    ''' parameters. When the GOOGLE_URL environment variable is set it replaces the base host; If(a,
    ''' b) falls back to b only when the variable is Nothing.
    ''' </summary>
    Sub Open_Browser()
        Try

            Dim service = ChromeDriverService.CreateDefaultService()
            ' Keeps the chromedriver console window from appearing beside the form.
            service.HideCommandPromptWindow = True

            Dim url_ As String
            Dim optionsNew As ChromeOptions = New ChromeOptions

            ' Quitting the old driver before replacing it stops repeated searches from leaving
            ' orphan browser processes running.
            If ChromeDrv IsNot Nothing Then ChromeDrv.Quit()
            ChromeDrv = New ChromeDriver(service, optionsNew)
            ' For example, keywords "dentist", country "India" and city "Pune" give
            ' "dentist,India,Pune", which escapes to "dentist%2CIndia%2CPune".
            url_ = txtKeyWords.Text & "," & cboCountry.Text & "," & txtCityName.Text
            ChromeDrv.Url = If(Environment.GetEnvironmentVariable("GOOGLE_URL"), "https://www.google.com") & "/search?q=" & Uri.EscapeDataString(url_) & "&tbm=lcl&hl=en"

        Catch
            ' Rethrows the exception unchanged so the handler in cmdOpenWeb_Click shows its
            ' message and the scrape is not started.
            Throw
        End Try
    End Sub

    Dim url As String = ""

    ''' <summary>
    ''' Walks result pages FromPage through ToPage. The number of cards found on the first loaded
    ''' page sets how many indexes are tried on every page. The card list is queried again before
    ''' each click, because clicking changes the page and older element references can no longer be
    ''' used.
    ''' </summary>
    Sub GetScrapData()

        ' Empties the grid immediately; GridLoad refills it from the table after each insert.
        Grid.Rows.Clear()

        Dim PageUrl As String = ""
        Dim Title As String = ""
        Dim WebSiteS As String = ""
        Dim TelePhone As String = ""
        Dim PlaceType As String = ""
        Dim AddresS As String = ""
        Dim Detail As String = ""
        Dim Result_Cnt As Integer = 0

        url = ChromeDrv.Url

        ' Fixed five-second pause so the result cards have rendered before they are counted.
        Thread.Sleep(5000)

        ' If a later page has fewer cards than this count, indexing past the end throws inside the
        ' click Try and ends that page's loop. If a later page has more cards, the extra ones are
        ' not visited.
        Dim FirstPageResults As List(Of IWebElement) = New List(Of IWebElement)(ChromeDrv.FindElements(By.ClassName("VkpGBb")))

        ' Convert.ToInt32 throws on empty or non-numeric text. Nothing in this method catches it,
        ' so the error reaches cmdOpenWeb_Click and is shown in a message box.
        Dim FromPage As Integer = Convert.ToInt32(txtFromPage.Text.Trim())
        Dim ToPage As Integer = Convert.ToInt32(txtToPage.Text.Trim())
        ' Skips ahead to the start page. With FromPage 3 the next link is clicked twice (i = 2 and
        ' i = 3), landing on page 3; with FromPage 1 or lower the loop does not run.
        For i As Integer = 2 To FromPage
            ChromeDrv.FindElement(By.CssSelector("a#pnnext")).Click()
            Thread.Sleep(3000)
            WaitForLoad()
        Next
        ' When ToPage is below FromPage this loop does not run, and only the final total line
        ' executes.
        For i As Integer = FromPage To ToPage
            Try
                Dim z As Integer = 1
                For x As Integer = 0 To FirstPageResults.Count - 1
                    Dim PageResults As List(Of IWebElement) = New List(Of IWebElement)(ChromeDrv.FindElements(By.ClassName("VkpGBb")))
                    Try
                        Try
                            z = z + 2
                            ' Opening a card shows its detail panel. A failed click, such as an
                            ' index with no matching card, ends the card loop for the current
                            ' page.
                            PageResults(x).Click()
                            Thread.Sleep(2000)
                        Catch
                            Exit For
                        End Try

                        ' Clearing the fields stops values from the previous card from carrying
                        ' over when a lookup on this card fails.
                        Title = ""
                        TelePhone = ""
                        PlaceType = ""
                        AddresS = ""
                        WebSiteS = ""
                        Detail = ""
                        ' Each lookup has its own Try, so a missing element leaves only that field
                        ' empty and the record is still saved. Once WaitForLoad has run, each
                        ' missing element costs up to the implicit wait before it throws.
                        Try
                            PageUrl = ChromeDrv.Url
                        Catch
                            PageUrl = ""
                        End Try

                        Try
                            Title = ChromeDrv.FindElement(By.ClassName("SPZz6b")).Text
                        Catch
                            Title = ""
                        End Try

                        Try
                            TelePhone = ChromeDrv.FindElement(By.ClassName("LrzXr")).Text
                        Catch
                            TelePhone = ""
                        End Try

                        Try
                            AddresS = ChromeDrv.FindElement(By.ClassName("zdqRlf")).Text
                        Catch
                            AddresS = ""
                        End Try

                        Try
                            PlaceType = ChromeDrv.FindElement(By.ClassName("QqG1Sd")).Text
                        Catch
                            PlaceType = ""
                        End Try

                        Try
                            WebSiteS = ChromeDrv.FindElement(By.ClassName("zloOqf")).Text

                        Catch
                            WebSiteS = ""
                        End Try
                        ' Appends one row to Wa with T1 to T5 in the grid's column order. T2 joins
                        ' the address and Detail, which stays empty here, so it ends in a comma;
                        ' for example, "12 Main St" is stored as "12 Main St,".
                        Dim mDao As DAO.Recordset
                        mDao = cnDao.OpenRecordset("Select * From Wa Order By id")
                        mDao.AddNew()
                        mDao.Fields("T1").Value = "" & Title & ""
                        mDao.Fields("T2").Value = "" & AddresS & "," & Detail & ""
                        mDao.Fields("T3").Value = "" & PlaceType & ""
                        mDao.Fields("T4").Value = "" & TelePhone & ""
                        mDao.Fields("T5").Value = "" & WebSiteS & ""
                        mDao.Update(1, False)
                        mDao.Close()


                        ' Reloads the whole table newest-first, so the grid shows every stored row
                        ' and not only this run's rows. The reload cost grows as the table grows.
                        GridLoad()

                        Result_Cnt = Result_Cnt + 1
                        lblTotal.Text = "Total Record: " & Grid.RowCount
                        ' The scrape runs on the UI thread, so DoEvents lets the form repaint and
                        ' handle input between records.
                        Application.DoEvents()
                        Grid.Focus()
                    Catch ex As Exception
                    End Try

                Next
            Catch ex As Exception
            End Try

            ' Moves to the next page. When there is no next link, FindElement throws, the
            ' completion message is shown, and the page loop ends early. When ToPage is reached
            ' while a next link still exists, the loop ends without that message.
            Try
                ChromeDrv.FindElement(By.CssSelector("a#pnnext")).Click()
                Thread.Sleep(3000)
                WaitForLoad()
            Catch
                MessageBox.Show("Data Has Been Successfully Collected.", "Google Map Scrapper")
                Exit For
            End Try
        Next

        ' Result_Cnt counts only the records inserted in this run, so this replaces the table-wide
        ' count shown during the scrape.
        lblTotal.Text = "Total Record: " & Result_Cnt

    End Sub

    ''' <summary>
    ''' Sets a four-second implicit wait that stays on the driver for every later FindElement call.
    ''' It then polls document.readyState about once per millisecond until the page reports
    ''' "complete".
    ''' </summary>
    Function WaitForLoad()

        ChromeDrv.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(4)
        Do
            Thread.Sleep(1)
        Loop Until ChromeDrv.ExecuteScript("return document.readyState").Equals("complete")

    End Function

    ''' <summary>
    ''' Refills the grid from Wa with the highest id first. Rows.Add places T1 in the first cell and
    ''' returns the new row's index, which is used to fill cells 1 to 4 from T2 to T5. The label is
    ''' then set to the number of rows read.
    ''' </summary>
    Private Sub GridLoad()

        Dim RowIndex As Integer
        Dim Rs As DAO.Recordset
        Dim Result_Cnt As Integer = 0
        Rs = cnDao.OpenRecordset("Select * From Wa Order By id desc")
        Grid.Rows.Clear()
        Do While Rs.EOF = False

            With Grid
                RowIndex = .Rows.Add(Rs.Fields("T1").Value)
                .Rows(RowIndex).Cells(1).Value = Rs.Fields("T2").Value
                .Rows(RowIndex).Cells(2).Value = Rs.Fields("T3").Value
                .Rows(RowIndex).Cells(3).Value = Rs.Fields("T4").Value
                .Rows(RowIndex).Cells(4).Value = Rs.Fields("T5").Value

                Result_Cnt = Result_Cnt + 1
            End With
            Rs.MoveNext()
        Loop


        Rs.Close()
        lblTotal.Text = "Total Record: " & Result_Cnt

    End Sub

    ''' <summary>
    ''' Quits the browser only; the form stays open for further searches or export.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        If ChromeDrv IsNot Nothing Then ChromeDrv.Quit()
    End Sub

    ''' <summary>
    ''' City and keywords must be filled before searching, but the country box is not checked. An
    ''' exception from either step, including the one rethrown by Open_Browser, ends in a message
    ''' box.
    ''' </summary>
    Private Sub cmdOpenWeb_Click(sender As Object, e As EventArgs) Handles cmdOpenWeb.Click
        Try
            If txtCityName.Text = "" Then
                MsgBox("Firts Enter CityName", MsgBoxStyle.Information, "")
                Exit Sub
            ElseIf txtKeyWords.Text = "" Then
                MsgBox("Firts Enter Keywords", MsgBoxStyle.Information, "")
                Exit Sub
            End If
            Call Open_Browser()
            Call GetScrapData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Quits the driver before exiting so the chromedriver and Chrome processes do not outlive the
    ''' application.
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ChromeDrv IsNot Nothing Then ChromeDrv.Quit()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Runs once for each row of the Function table. An empty OT8 sets F1 to F5 to '1', sets the
    ''' renewal date to 20 days from now and stores its encoded form in OT8. Otherwise OT8 is
    ''' decoded into dtpAMCDate. Both UPDATE statements have no WHERE clause, so they change every
    ''' row. Doubling quotes keeps an apostrophe in the encoded text from ending the SQL literal.
    ''' </summary>
    Private Function GetCheckAMCRecord()
        Dim rdoL As DAO.Recordset
        rdoL = cnDAODbInfo.OpenRecordset("Select * From Function")
        Do While rdoL.EOF = False
            If IIf(rdoL.Fields("OT8").Value Is NULL, "", rdoL.Fields("OT8").Value) = "" Then
                cnDAODbInfo.Execute("Update [Function] Set F1='1',F2='1',F3='1',F4='1',F5='1'")
                dtpAMCDate.Value = Now.AddDays(20)
                txtEncryptDate.Text = EncryptDate(dtpAMCDate.Value, 11)
                cnDAODbInfo.Execute("Update Function Set OT8='" & Replace(txtEncryptDate.Text, "'", "''") & "'")
            Else

                Dim Da As Date
                Da = DecryptDate(rdoL.Fields("OT8").Value, 11)
                dtpAMCDate.Value = Format(Da, "dd-MMM-yy")
            End If

            rdoL.MoveNext()
        Loop
        rdoL.Close()
    End Function

    ''' <summary>
    ''' On Error Resume Next makes any later failure in this handler skip that statement and
    ''' continue. The order matters: GetCheckAMCRecord sets the stored renewal date first, then
    ''' GetInputAmcDate may overwrite it with the server's value and also sets dtpServerDate, which
    ''' the expiry test below compares against.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GetDemoCount = GetSetting("MyGoogle", "Trial", "TimesOpen", 0)
        On Error Resume Next
        GetCheckAMCRecord()
        Call GetInputAmcDate()

        ' The renewal counts as expired when its date is on or before the server date. In that
        ' case the main panel stays hidden, the key form opens, and the grid is never set up.
        If dtpAMCDate.Value <= dtpServerDate.Value Then
            MsgBox("Your ARC (Annual Renewal Charges) has been Expired on " & Format(dtpAMCDate.Value, "dd-MM-yyyy") & vbCr & "Kindly Contact" & vbCr & vbCr & vbCr & "to extend your ARC Date", MsgBoxStyle.Information, "AMC Due Notice")
            fraMainPannel.Visible = False : Me.Show() : Me.Activate()
            frmAMCKey.Show() : frmAMCKey.Activate()
            Exit Sub
        Else

            ' Clears any error left from the checks above so it does not carry into the setup
            ' below.
            Err.Clear()

            fraMainPannel.Visible = True
            Dim aryGetLic As Boolean = GetLicDetail()
            ' GetLicDetail returns False on each of its paths, so setup continues in the Else
            ' branch.
            If aryGetLic = True Then

            Else
                ' Preselects a country by list position, which depends on the order of the items
                ' loaded in the combo box.
                cboCountry.SelectedIndex = 95
                Call GetBranding()

                With Grid
                    'Setup the columns first:
                    .ColumnCount = 5

                    .Columns(0).HeaderText = "Title"
                    .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(0).Width = 100

                    .Columns(1).HeaderText = "Address"
                    .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 120

                    .Columns(2).HeaderText = "Type"
                    .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(2).Width = 100

                    .Columns(3).HeaderText = "Phone Number"
                    .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(3).Width = 100

                    .Columns(4).HeaderText = "Website"
                    .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(4).Width = 140
                End With
                Call GridLoad()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failed request or date parse skips only that statement. Each
    ''' Function row either gets a fresh encoded F5 (one day after the current picker value) or has
    ''' F5 decoded into dtpTodayDate. The server date is then fetched, stripped and checked, and
    ''' finally the renewal date is refreshed from the server for the stored key number.
    ''' </summary>
    Public Function GetInputAmcDate()
        On Error Resume Next
        Dim rs2 As DAO.Recordset


        rs2 = cnDao.OpenRecordset("Select * From Function")
        Do While rs2.EOF = False

            If rs2.Fields("F5").Value.ToString = "" Then
                dtpTodayDate.Value = dtpTodayDate.Value.AddDays(1)
                txtEncryptDate.Text = EncryptDate(dtpTodayDate.Value, 11)
                cnDao.Execute("Update [Function] Set F5='" & Replace(txtEncryptDate.Text, "'", "''") & "'")
                dtpTodayDate.Value = DecryptDate(dtpTodayDate.Value, 11)
            Else
                dtpTodayDate.Value = DecryptDate(rs2.Fields("F5").Value, 11)
            End If


            rs2.MoveNext()
        Loop
        rs2.Close()

        Dim strUrl As String
        strUrl = "http://licensing.example/test/json.php?type=getcurrentdate"

        Dim data As String = ""

        Dim rs As String = postdata(strUrl, data)

        ' Removes the status prefix that postdata adds, plus the brackets and quotes. For example,
        ' the reply "200 ? OK ? ["D"]" becomes D, which is assigned to dtpServerDate.
        Dim k1 As String
        k1 = rs
        k1 = Replace(k1, "[", "")
        k1 = Replace(k1, "]", "")
        k1 = Replace(k1, "200 ? OK ? ", "")
        k1 = k1.Replace("""", "")
        Dim abc = k1

        dtpServerDate.Value = k1
        Dim strNewArr As String = Format((dtpServerDate.Value), "yyyy")
        ' Ends the application at once when the year of the server date is 2026 or later.
        If Val(strNewArr) >= 2026 Then
            MsgBox("Your Version has been Outdated" & vbCr & "Kindly Update Your Software Version")
            End
        End If

        Dim NULL As DBNull = DBNull.Value


        ' Note the crossed names: ONN5 takes the decoded OT7 and the variable OT7 takes the
        ' decoded OT6. When ONN5 is zero, including when OT7 is empty, the F flags are reset and
        ' ON1 to ON3, OT6 and OT7 are cleared.
        Dim ONN5 As Integer
        Dim OT7 As String
        Dim Rsc As DAO.Recordset = cnDAODbInfo.OpenRecordset("Select OT6,OT7 From [Function]")
        If Rsc.EOF = False Then
            If Rsc.Fields("OT7").Value.ToString = "" Then
            Else
                ONN5 = Decrypt(Rsc.Fields("OT7").Value)
            End If

            If Rsc.Fields("OT6").Value.ToString = "" Then
            Else
                OT7 = Decrypt(Rsc.Fields("OT6").Value)
            End If

        End If
        Rsc.Close()

        If Val(ONN5) = 0 Then : cnDAODbInfo.Execute("Update [Function] Set F1='1',F2='1',F3='1',F4='1',F5='1'")
            cnDAODbInfo.Execute("Update [Function] Set ON1=0,ON2=0,ON3=0,OT6='',OT7=''") : End If

        ' Synchronous GET using the decoded OT6 as the key number; Val of an empty value sends 0.
        ' A literal "null" reply leaves the renewal date unchanged. Any other reply has its quotes
        ' stripped, is parsed with CDate, and is stored encoded in OT8.
        Dim xmlHttp As Object
        xmlHttp = CreateObject("Msxml2.XMLHTTP")
        Dim url As String = "http://licensing.example/test/tstapi.php?type=getlicamcdate&keyno=" & Val(OT7) & ""
        xmlHttp.Open("GET", url, False)
        xmlHttp.Send()
        Dim rss As String = xmlHttp.responseText
        xmlHttp = Nothing
        If rss <> "null" Then

            rss = Replace(rss, """", "")
            dtpAMCDate.Value = Format(CDate(rss), "dd-MM-yyyy")
            txtEncryptDate.Text = EncryptDate(dtpAMCDate.Value, 11)
            cnDAODbInfo.Execute("Update [Function] Set OT8='" & Replace(txtEncryptDate.Text, "'", "''") & "'")

        End If


    End Function

    ''' <summary>
    ''' Sends a synchronous POST with no body; the data argument is not used. The result is "status
    ''' ? statusText ? body"; for example, 200, OK and the body ["x"] give "200 ? OK ? ["x"]".
    ''' Callers strip only the "200 ? OK ? " prefix. On an error, the error description is returned
    ''' in place of a reply.
    ''' </summary>
    Function postdata(ByVal url As String, ByVal data As String) As String

        On Error GoTo errorhandler

        Dim request As Object = CreateObject("WinHttp.WinHttpRequest.5.1")

        request.open("POST", url, False)

        request.send()

        Return ("" & request.status & " ? " & request.statusText & " ? " & request.responseText & "")


errorhandler:

        postdata = (Err.Description)

    End Function

    ''' <summary>
    ''' Fills the branding labels from the Develop table; when there are several rows, the last row
    ''' wins. Errors are ignored, so the labels keep whatever text they had.
    ''' </summary>
    Function GetBranding()

        Try
            Dim MR As DAO.Recordset
            MR = cnDAOPackage.OpenRecordset("Select * from Develop")
            Do While MR.EOF = False
                lblCompanyName.Text = "" & MR.Fields("Company").Value & ""
                lblWebsite.Text = "" & MR.Fields("Website").Value & ""
                lblMobile.Text = "" & MR.Fields("Mobile").Value & ""
                MR.MoveNext()
            Loop
            MR.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Encodes the board serial and compares it with F2 from the last Function row to decide
    ''' between registered and demo mode. Along the way it refreshes the renewal date, reads contact
    ''' details from Path, and, when online with a company id, applies the server's status reply. A
    ''' "block" reply or a stored ON5 flag shows an error and returns before the title is updated.
    ''' </summary>
    Function GetLicDetail() As Boolean
        Dim SysMotherBoardId As String
        SysMotherBoardId = SystemMotherBoardSerialNumber()
        Dim Phone, CoMobile, CoEmail, CDrp, CoName As String

        SysMotherBoardId = Encryption.MakePassword(SysMotherBoardId, 659)
        Dim gPassword As String

        Dim RRs As DAO.Recordset
        RRs = cnDAODbInfo.OpenRecordset("Select * From Function")
        Do While RRs.EOF = False
            gPassword = "" & RRs.Fields("F2").Value & ""
            RRs.MoveNext()
        Loop
        RRs.Close()

        Dim ComID As Integer
        Dim gLicenceP As String

        Dim RRV As DAO.Recordset
        RRV = cnDAODbInfo.OpenRecordset("Select OT6,OT7 From [Function]")
        If RRV.EOF = False Then
            If RRV.Fields("OT7").Value.ToString = "" Then
            Else
                ComID = Decrypt(RRV.Fields("OT7").Value)
            End If

            If RRV.Fields("OT6").Value.ToString = "" Then
            Else
                gLicenceP = Decrypt(RRV.Fields("OT6").Value)
            End If
        End If
        RRV.Close()

        Dim AMCRecD As DAO.Recordset

        Dim xmlHttp As Object
        xmlHttp = CreateObject("Msxml2.XMLHTTP")
        Dim url As String = "http://licensing.example/test/tstapi.php?type=getlicamcdate&keyno=" & Val(gLicenceP) & ""
        xmlHttp.Open("GET", url, False)
        xmlHttp.Send()
        Dim gAMCWDate As String = xmlHttp.responseText
        xmlHttp = Nothing
        If gAMCWDate <> "null" Then
            gAMCWDate = Replace(gAMCWDate, """", "")
            dtpAMCDate.Value = Format(CDate(gAMCWDate), "dd-MM-yyyy")
            txtEncryptDate.Text = EncryptDate(dtpAMCDate.Value, 11)
            cnDAODbInfo.Execute("Update [Function] Set OT8='" & Replace(txtEncryptDate.Text, "'", "''") & "'")
        End If

        AMCRecD = cnDAODbInfo.OpenRecordset("Select * From Path")
        If AMCRecD.EOF = False Then
            CoName = "" & AMCRecD.Fields("OT1").Value & ""
            CDrp = "" & AMCRecD.Fields("OT2").Value & ""
            CoEmail = "" & AMCRecD.Fields("OT6").Value & ""
            Phone = "" & AMCRecD.Fields("OT4").Value & ""
            CoMobile = "" & AMCRecD.Fields("OT5").Value & ""
        End If
        AMCRecD.Close()
        If Val(ComID) = 0 Then : cnDAODbInfo.Execute("Update [Function] Set F1='1',F2='1',F3='1',F4='1',F5='1'")
            cnDAODbInfo.Execute("Update [Function] Set ON1=0,ON2=0,ON3=0,OT6='',OT7='',OT8=''") : End If


        Dim gMotherboardI As String
        gMotherboardI = SystemMotherBoardSerialNumber()
        If My.Computer.Network.IsAvailable = True Then

            If Val(ComID) <> 0 Then
                Dim strUrl As String = "http://licensing.example/test/json.php?type=getcompnyidstatus0324&companyid=" & Val(ComID) & "&keyno=" & Val(gLicenceP) & "&mobile=" & CoMobile & "&phone=" & Phone & "&coname=" & CoName & "&cocity=" & CDrp & "&coemail=" & CoEmail & "&software=googlemap&cpuid=" & gMotherboardI & ""

                Dim data As String = ""
                Dim rs As String = postdata(strUrl, data)

                Dim k1 As String

                k1 = rs
                k1 = Replace(k1, "[", "")
                k1 = Replace(k1, "]", "")
                k1 = Replace(k1, "200 ? OK ? ", "")
                k1 = k1.Replace("""", "")

                ' "block" sets ON5 so the offline branch can still refuse later, "done" clears
                ' ON5, and "null" or an empty reply clears the stored registration fields. Any
                ' other text, such as an error description from postdata, matches no case and is
                ' ignored.
                Select Case k1
                    Case "block" : cnDAODbInfo.Execute("Update [Function] Set ON5=1")
                        MsgBox("RDBMS Binary Reduncency Check Err" & vbCr & vbCr & "Error No. : " & Val(Val(ComID) * 5) & vbCr & vbCr & "In case problem persists, check with your program vendor immidiately" & vbCr & vbCr & "Kindly Contact" & vbCr & lblMobile.Text & "", vbCritical, "RDBMS Binary Redundency Check Err")
                        Exit Function
                    Case "done" : cnDAODbInfo.Execute("Update [Function] Set ON5=0")
                    Case "null", "" : cnDAODbInfo.Execute("Update [Function] Set ON1=0,ON2=0,ON3=0,OT6='',OT7=''")
                        cnDAODbInfo.Execute("Update [Function] Set F1='1',F2='1',F3='1',F4='1',F5='1'")
                    Case "warning" : MsgBox("If u have facing any issue then call me +91 90000 00000", vbInformation, "")
                End Select
            End If
        Else
            Dim RsS3 As DAO.Recordset
            RsS3 = cnDAODbInfo.OpenRecordset("Select * From Function")
            If RsS3.EOF = False Then
                If IIf(RsS3.Fields("ON5").Value Is NULL, 0, RsS3.Fields("ON5").Value) > 0 Then
                    MsgBox("RDBMS Binary Reduncency Check Err" & vbCr & vbCr & "Error No. : " & Val(Val(ComID) * 5) & vbCr & vbCr & "In case problem persists, check with your program vendor immidiately", vbCritical, "RDBMS Binary Redundency Check Err")
                    Exit Function
                End If
            End If
            RsS3.Close()
        End If
        Dim rdoL As DAO.Recordset
        Dim DtPRegd As Date
        Dim gARCDate As Date
        rdoL = cnDAODbInfo.OpenRecordset("Select * From Function")
        Do While rdoL.EOF = False
            ' An empty OT8 sets the display date to 20 days from now and resets the F flags
            ' without storing OT8. Otherwise OT8 is decoded. gARCDate keeps the date without its
            ' time part for the day count below.
            If rdoL.Fields("OT8").Value.ToString = "" Then

                DtPRegd = Now
                dtpTodayDate.Value = DtPRegd.AddDays(20)
                gARCDate = Format(dtpTodayDate.Value, "dd-MM-yyyy")
                cnDAODbInfo.Execute("Update Function Set F1='1',F2='1',F3='1',F4='1',F5='1'")

            Else
                dtpTodayDate.Value = DecryptDate(rdoL.Fields("OT8").Value, 11)
                gARCDate = Format(dtpTodayDate.Value, "dd-MM-yyyy")
            End If

            rdoL.MoveNext()
        Loop
        rdoL.Close()

        If SysMotherBoardId = gPassword Then
            GetLicMode = " (Mode : Regd.)"
            Me.Text = Me.Text & GetLicMode
            Me.Text = Me.Text & " Lic. No. : " & Val(gLicenceP) & ""
            lblRegisterNow.Visible = False

            ' Formatting Now and assigning it back to a Date drops the time. If the renewal date
            ' is ten days after today, the TimeSpan is ten days and num is 10.
            Dim ns As Date, num As Integer
            ns = Format(Now(), "dd-MM-yyyy")
            Dim date1 As TimeSpan = gARCDate - ns
            num = date1.TotalDays
            Me.Text = Me.Text & ", (ARC Date : " & Format(dtpTodayDate.Value, "dd-MM-yyyy") & ")"
            Me.Text = Me.Text & " (Remaning Days : " & Val(num) & ")"
        Else
            GetLicMode = " (Mode : Demo Version)"
            Me.Text = Me.Text & GetLicMode
            lblRegisterNow.Visible = True
        End If

        If SysMotherBoardId = gPassword Then
            GetLicDetail = False

        ElseIf SysMotherBoardId <> gPassword And (Val(GetDemoCount) >= 2 Or Val(GetDemoCount) <= 2) Then
            Call TrialTime(Me, "", "", "", 2, True)
            ' Reads back the counter under the MyApp key that TrialTime writes. frmMain_Load reads
            ' its count from the MyGoogle key instead.
            GetDemoCount = GetSetting("MyApp", "Trial", "TimesOpen")
            GetLicDetail = False

        End If

    End Function

    ''' <summary>
    ''' Counts program opens in the registry under MyApp/Trial/TimesOpen; Val of a missing value is
    ''' 0, so the first open stores 1. Once the count exceeds TrialCount it is written back as
    ''' TrialCount and the product key form opens. With TrialCount 2, the third and every later open
    ''' show that form. When Work is False, the value "." is stored and the application ends.
    ''' </summary>
    Private Function TrialTime(ByVal TheForm As System.Windows.Forms.Form, ByVal TrialOverMSG As String, ByVal TrialOverMSGTitle As String, ByVal TrialOverMSGType As String, ByVal TrialCount As Integer, ByVal Work As Boolean)

        If Work = False Then
            SaveSetting("MyApp", "Trial", "TimesOpen", ".")
            End
        End If

        SaveSetting("MyApp", "Trial", "TimesOpen", Val(GetSetting("MyApp", "Trial", "TimesOpen")) + 1)
        If GetSetting("MyApp", "Trial", "TimesOpen") > TrialCount Then
            SaveSetting("MyApp", "Trial", "TimesOpen", TrialCount)
            frmProductKey.Show()
        End If
    End Function

    ''' <summary>
    ''' Deletes every scraped row, then reloads the now-empty grid and resets the count label.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        cnDao.Execute("Delete * From wa")
        Call GridLoad()
    End Sub

    ''' <summary>
    ''' Together with the next two handlers, Enter moves focus from country to city to keywords to
    ''' the search button.
    ''' </summary>
    Private Sub cboCountry_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCountry.KeyDown
        If e.KeyCode = Keys.Enter Then txtCityName.Focus()
    End Sub

    Private Sub txtCityName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCityName.KeyDown
        If e.KeyCode = Keys.Enter Then txtKeyWords.Focus()
    End Sub

    Private Sub txtKeyWords_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeyWords.KeyDown
        If e.KeyCode = Keys.Enter Then cmdOpenWeb.Focus()
    End Sub

    Private Sub lblRegisterNow_Click(sender As Object, e As EventArgs) Handles lblRegisterNow.Click
        frmProductKey.Show()
    End Sub

    ''' <summary>
    ''' Opens a new Excel instance and writes a header row, then every Wa row ordered by T1 starting
    ''' at row 2. The inner loop walks all records and advances i itself, so the outer For body runs
    ''' once when RecordCount is at least 1; for example, three records fill rows 2 to 4.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Try

            Dim app As Microsoft.Office.Interop.Excel.Application
            Dim wk As Microsoft.Office.Interop.Excel.Workbook
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet

            Dim Rs As DAO.Recordset
            Dim i As Integer

            Dim misValue As Object = System.Reflection.Missing.Value
            app = New Microsoft.Office.Interop.Excel.Application
            wk = app.Workbooks.Add(misValue)
            ws = wk.Sheets("sheet1")

            With ws
                .Cells(1, 1) = "Title Name"
                .Cells(1, 2) = "Address"
                .Cells(1, 3) = "Type"
                .Cells(1, 4) = "Phone Number"
                .Cells(1, 5) = "Website"

                Rs = cnDao.OpenRecordset("Select * From Wa Order By T1")
                For i = 1 To Rs.RecordCount
                    Do While Rs.EOF = False
                        .Cells(i + 1, 1) = "" & Rs.Fields("T1").Value & ""
                        .Cells(i + 1, 2) = "" & Rs.Fields("T2").Value & ""
                        .Cells(i + 1, 3) = "" & Rs.Fields("T3").Value & ""
                        .Cells(i + 1, 4) = "" & Rs.Fields("T4").Value & ""
                        .Cells(i + 1, 5) = "" & Rs.Fields("T5").Value & ""

                        i = i + 1
                        Rs.MoveNext()
                    Loop

                    Rs.Close()
                Next
            End With
            ' Excel is shown before the workbook is closed. Calling Close without arguments lets
            ' Excel ask whether to save the unsaved workbook, which is where the user keeps the
            ' export before Quit.
            app.Visible = True
            wk.Close()
            app.Quit()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
