' Drives the running site over HTTP. Each test first GETs the page, then posts the form back with
' the hidden fields scraped from the last response, and reads the dates and result rows out of the
' returned HTML with regular expressions. Seed rows are marked by a "TST" patient-number prefix:
' the constructor deletes and re-inserts them, and Dispose deletes them again. The database
' connection string and the log path come from the site's own Web.config, so the tests reach the
' same database and log file as the site.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql

' Tests of the started site (bash run.sh test): they open the page and post its form over HTTP, as a browser does.
Public Class FutureProcedureRequestsListTests
    Implements IDisposable

    ''' <summary>
    ''' SITE_URL and SITE_DIR must both be set. Without SITE_DIR, Path.Combine in the next field
    ''' throws and no test can be constructed.
    ''' </summary>
    Private ReadOnly _siteUrl As String = Environment.GetEnvironmentVariable("SITE_URL")
    Private ReadOnly _siteDir As String = Environment.GetEnvironmentVariable("SITE_DIR")
    Private ReadOnly _webConfig As XDocument = XDocument.Load(Path.Combine(_siteDir, "Web.config"))
    Private ReadOnly _tomorrow As String = DateTime.Today.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

    ' Rows on both sides of the range 01/03/2091 - 03/03/2091, which the tests search.
    Public Sub New()
        ' Clears rows left over from a run that never reached Dispose, so the seeds are not
        ' duplicated.
        Execute("DELETE FROM FUTURE_PROCEDURE_REQUESTS WHERE PT_NO LIKE 'TST%'")
        ' Its future date is exactly midnight of the first searched day, testing the inclusive
        ' lower bound. The expected row shows an empty VSD cell for it.
        AddRequest("TST1", "Test Patient One", "Biopsy", "L", #8000-01-01 23:59:59#, #2091-02-15 14:30:00#, #2091-03-01 00:00:00#)
        ' Late on the last searched day, so it is found only because the whole of dateTo is
        ' covered.
        AddRequest("TST2", "Test Patient Two", "Endoscopy", "H", #2091-02-10#, #2091-02-16 09:05:00#, #2091-03-03 23:30:00#)
        ' One second before the range; must not be listed.
        AddRequest("TST3", "Test Patient Three", "Biopsy", "L", #2091-02-10#, #2091-02-16#, #2091-02-28 23:59:59#)
        ' Exactly midnight after the range, which is the exclusive upper bound; must not be
        ' listed.
        AddRequest("TST4", "Test Patient Four", "Biopsy", "H", #2091-02-10#, #2091-02-16#, #2091-03-04 00:00:00#)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Execute("DELETE FROM FUTURE_PROCEDURE_REQUESTS WHERE PT_NO LIKE 'TST%'")
    End Sub

    <Fact>
    Public Sub OpeningThePageShowsTomorrowInBothDatesAndNoRows()
        Dim page As String = Open()
        Assert.Equal(_tomorrow, DateBox(page, "txtDateFrom"))
        Assert.Equal(_tomorrow, DateBox(page, "txtDateTo"))
        Assert.Empty(Rows(page))
        For Each label As String In {">From", ">To", "<th>#</th>", "<th>PT No</th>", "<th>Patient Name</th>", "<th>Procedure</th>",
                                     "<th>Priority</th>", "<th>VSD Date</th>", "<th>Requested Date</th>", "<th>Future Date</th>"}
            Assert.Contains(label, page)
        Next
    End Sub

    <Fact>
    Public Sub SearchListsTheRequestsWhoseFutureDateFallsInTheRange()
        ' Cells are number, PT No, name, procedure, priority (L shown as Low, H as High), VSD
        ' date, requested date with 12-hour time, and future date with no time.
        Assert.Equal({"1|TST1|Test Patient One|Biopsy|Low||15/02/2091 02:30:00 PM|01/03/2091",
                      "2|TST2|Test Patient Two|Endoscopy|High|10/02/2091|16/02/2091 09:05:00 AM|03/03/2091"},
                     Rows(Search(Open(), "01/03/2091", "03/03/2091")))
        Assert.Empty(Rows(Search(Open(), "05/03/2091", "06/03/2091")))
    End Sub

    <Fact>
    Public Sub ClearPutsTomorrowBackAndShowsNoRows()
        Dim searched As String = Search(Open(), "01/03/2091", "03/03/2091")
        Assert.NotEmpty(Rows(searched))
        ' Posts __EVENTTARGET naming btnClear, as a WebForms script postback does, instead of a
        ' submit-button pair.
        Dim cleared As String = Post(searched, "01/03/2091", "03/03/2091", "__EVENTTARGET", "btnClear")
        Assert.Equal(_tomorrow, DateBox(cleared, "txtDateFrom"))
        Assert.Equal(_tomorrow, DateBox(cleared, "txtDateTo"))
        Assert.Empty(Rows(cleared))
    End Sub

    <Fact>
    Public Sub AnInvalidFromDateReplacesTheRowsWithItsMessageAndIsLogged()
        ' Single throws unless exactly one appSettings entry has this key. The path is taken
        ' relative to the site folder.
        Dim logFile As String = Path.Combine(_siteDir, (From setting In _webConfig.Descendants("add") Where setting.@key = "LogFilePath").Single().@value)
        ' Remembers the current length so that only text appended during this test is searched; 0
        ' if there is no log yet.
        Dim logged As Long = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)
        ' A valid search is done first so that there are rows for the error to replace. The from
        ' date is then sent in a form other than the dd/MM/yyyy the page shows.
        Dim failed As String = Search(Search(Open(), "01/03/2091", "03/03/2091"), "2091-03-01", "03/03/2091")
        Assert.Empty(Rows(failed))
        Assert.Contains("<div id=""DivFutureProLogMsg"">Invalid From Date</div>", failed)
        ' The next valid search empties the message again.
        Assert.Contains("<div id=""DivFutureProLogMsg""></div>", Search(failed, "01/03/2091", "03/03/2091"))
        ' ReadWrite sharing keeps the open from failing if the site has the file open for writing.
        Using log As New FileStream(logFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            log.Seek(logged, SeekOrigin.Begin)
            Assert.Contains("Invalid From Date", New StreamReader(log).ReadToEnd())
        End Using
    End Sub

    Private Function Open() As String
        Using client As New WebClient
            Return client.DownloadString(_siteUrl)
        End Using
    End Function

    Private Function Search(page As String, dateFrom As String, dateTo As String) As String
        Return Post(page, dateFrom, dateTo, "btnSearch", "Search [Alt+R]")
    End Function

    ' Posts the page's form back with its hidden fields, the two dates and the field that names the clicked button.
    Private Function Post(page As String, dateFrom As String, dateTo As String, name As String, value As String) As String
        Dim fields As New NameValueCollection From {{"txtDateFrom", dateFrom}, {"txtDateTo", dateTo}, {name, value}}
        ' Only matches hidden inputs whose attributes come in the order name, id, value.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            ' Fields set above take precedence, so the page's own empty __EVENTTARGET does not
            ' override btnClear. Values are HTML-decoded because the page renders them
            ' entity-encoded.
            If fields(hidden.Groups(1).Value) Is Nothing Then fields(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        Using client As New WebClient
            Return Encoding.UTF8.GetString(client.UploadValues(_siteUrl, fields))
        End Using
    End Function

    Private Shared Function DateBox(page As String, id As String) As String
        ' Returns an empty string when no tag with that id has a value attribute after the id.
        Return Regex.Match(page, "id=""" & id & """[^>]*value=""([^""]*)""").Groups(1).Value
    End Function

    ' Each result row as its cells' texts joined by "|".
    Private Shared Function Rows(page As String) As String()
        ' Only rows with class ClassPIdImmuno count, so the header row is skipped. Singleline with
        ' lazy matching keeps each match within one row or cell across line breaks.
        Return (From row As Match In Regex.Matches(page, "<tr class=""ClassPIdImmuno"">(.*?)</tr>", RegexOptions.Singleline)
                Select String.Join("|", From cell As Match In Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                                        Select cell.Groups(1).Value.Trim())).ToArray()
    End Function

    Private Sub AddRequest(ptNo As String, name As String, procedure As String, priority As String, vsdDate As DateTime, requestedDate As DateTime, futureDate As DateTime)
        Execute("INSERT INTO FUTURE_PROCEDURE_REQUESTS (PT_NO, PTC_PTNAME, PRODESC, FIC_PRIORITY, VSD_DATE, REQUESTED_DATE, FUTURE_DATE) " &
                "VALUES (@PtNo, @Name, @Procedure, @Priority, @VsdDate, @RequestedDate, @FutureDate)",
                New NpgsqlParameter("PtNo", ptNo), New NpgsqlParameter("Name", name), New NpgsqlParameter("Procedure", procedure),
                New NpgsqlParameter("Priority", priority), New NpgsqlParameter("VsdDate", vsdDate),
                New NpgsqlParameter("RequestedDate", requestedDate), New NpgsqlParameter("FutureDate", futureDate))
    End Sub

    Private Sub Execute(sql As String, ParamArray parameters() As NpgsqlParameter)
        ' Single throws unless exactly one entry is named "EMR".
        Using con As New NpgsqlConnection((From cs In _webConfig.Descendants("add") Where cs.@name = "EMR").Single().@connectionString)
            ' Opened explicitly because ExecuteNonQuery needs an open connection.
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                cmd.Parameters.AddRange(parameters)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
