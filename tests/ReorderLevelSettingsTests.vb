Imports System.Net
Imports System.Net.Http
Imports Xunit

' The tests share one database: a test that counts every category must not meet another one's inserts.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the Reorder Level Settings page, through the running site, on data that each test inserts.
''' </summary>
Public Class ReorderLevelSettingsTests

    ' Multipliers that pass every rule of Validate: Min <= RMin <= RMed <= RMax <= Max.
    Private Shared ReadOnly GoodEntries As New Dictionary(Of String, String) From {
        {"txtMin", "3"}, {"txtMax", "9"}, {"txtRMin", "4"}, {"txtRMed", "5"}, {"txtRMax", "6"}}

    ''' <summary>
    ''' Starts from the good multipliers and the two dates, then applies each change, replacing or
    ''' adding a field. An empty string stays as an empty field, since only Post drops a field whose
    ''' value is Nothing.
    ''' </summary>
    Private Shared Function Entries(ByVal sFrom As String, ByVal sTo As String, Optional ByVal oChanges As Dictionary(Of String, String) = Nothing) As Dictionary(Of String, String)
        Dim oEntries As New Dictionary(Of String, String)(GoodEntries) From {{"txtFromDate", sFrom}, {"txtToDate", sTo}}
        If oChanges IsNot Nothing Then
            For Each oChange In oChanges
                oEntries(oChange.Key) = oChange.Value
            Next
        End If
        Return oEntries
    End Function

    ''' <summary>A category with one item that sold 31 in May 2001 and one that did not sell; it is added on the page.</summary>
    Private Shared Function SessionWithSales(ByRef sSold As String, ByRef sUnsold As String, Optional ByVal sModule As String = Nothing) As SiteSession
        ' Fresh codes keep the category and both items apart from other runs, so the period's
        ' totals come only from the sales below.
        Dim sCategory As String = NewCode()
        sSold = NewCode()
        sUnsold = NewCode()
        AddCategory(sCategory, "Cat " & sCategory)
        ' 20 on 1 May and 11 on 11 May fall on the period's two ends and make 31. The 100 on 12
        ' May lies a day past the end and must not count.
        AddItem(sSold, "Sold " & sSold, sCategory, (#5/1/2001#, 20D), (#5/11/2001#, 11D), (#5/12/2001#, 100D))
        ' The unsold item's only sale is on 30 April, a day before the period, so it has no sale
        ' inside the period.
        AddItem(sUnsold, "Unsold " & sUnsold, sCategory, (#4/30/2001#, 7D))
        Dim oSession As SiteSession = SiteSession.SignedIn(If(sModule, NewCode()))
        oSession.Send(HttpMethod.Get, oSession.Url)
        AddOnPage(oSession, sCategory, "Cat " & sCategory)
        Return oSession
    End Function

    ''' <summary>
    ''' The footer's controls are found by the end of their names. FieldName takes the first match
    ''' and throws when none matches.
    ''' </summary>
    Friend Shared Sub AddOnPage(ByVal oSession As SiteSession, ByVal sCode As String, ByVal sName As String)
        oSession.ClickImage(oSession.FieldName("StoreReqImagebtnAdd"), New Dictionary(Of String, String) From {
            {oSession.FieldName("txt_MedCat"), sName}, {oSession.FieldName("hdnFooterMedCatCode"), sCode}})
    End Sub

    ''' <summary>
    ''' Gives the five stored values joined by commas in column order, or Nothing when the module
    ''' has no row for the item, since ExecuteScalar then returns null.
    ''' </summary>
    Friend Shared Function Setting(ByVal sModule As String, ByVal sItem As String) As String
        Return CStr(Sql("SELECT concat_ws(',', min_stock, max_stock, min_rol, med_rol, max_rol) FROM reorder_setting " &
                        "WHERE module = @p0 AND it_code = @p1", sModule, sItem))
    End Function

    <Fact>
    Public Sub SignInCheck_SendsToSignInThenOpensWithTheDefaultPeriod()
        ' A session that never signed in is redirected to the sign-in form, so no page field
        ' appears.
        Dim oSession As New SiteSession("PH")
        oSession.Send(HttpMethod.Get, oSession.Url)
        Assert.Contains("name=""UserName""", oSession.Html)
        Assert.DoesNotContain("txtFromDate", oSession.Html)

        oSession = SiteSession.SignedIn("PH")
        Dim oFields As Dictionary(Of String, String) = oSession.Fields()
        ' Once signed in, the page opens on the ten days up to today in dd/MM/yyyy, with all five
        ' multipliers at 0.
        Assert.Equal(Date.Today.AddDays(-10).ToString("dd/MM/yyyy"), oFields("txtFromDate"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), oFields("txtToDate"))
        Assert.All({"txtMin", "txtMax", "txtRMin", "txtRMed", "txtRMax"}, Sub(sName) Assert.Equal("0", oFields(sName)))
    End Sub

    <Fact>
    Public Sub IncludeAllCategories_ListsEveryCategoryByNameAndUncheckingEmptiesTheList()
        Dim sCode As String = NewCode()
        AddCategory(sCode & "b", "Zq " & sCode & " b")
        AddCategory(sCode & "a", "Zq " & sCode & " a")
        Dim oSession As SiteSession = SiteSession.SignedIn(NewCode())

        ' The page posts back on chkAll itself, and "on" is what a browser sends for a checked
        ' box.
        oSession.Post("chkAll", New Dictionary(Of String, String) From {{"chkAll", "on"}})
        Dim oNames As List(Of String) = oSession.Values("$hdnMedCatName")
        Assert.Equal(CInt(Sql("SELECT count(*) FROM medicine_category")), oNames.Count)
        ' The fresh code makes the two names adjacent when sorted, so b right after a shows the
        ' list is in name order.
        Assert.Equal(oNames.IndexOf("Zq " & sCode & " a") + 1, oNames.IndexOf("Zq " & sCode & " b"))

        ' Nothing removes chkAll from the fields, as a browser leaves out an unchecked box, and
        ' the list then comes back empty.
        oSession.Post("chkAll", New Dictionary(Of String, String) From {{"chkAll", Nothing}})
        Assert.Empty(oSession.Values("$hdnMedCatName"))
    End Sub

    <Fact>
    Public Sub AddCategory_KeepsTheListSortedAndWarnsOnAnEmptyOrRepeatedOne()
        Dim sCode As String = NewCode()
        Dim oSession As SiteSession = SiteSession.SignedIn(NewCode())
        ' Syrups is added before Eye Drops, yet both lists come back by name, with each code kept
        ' beside its name.
        AddOnPage(oSession, sCode & "2", "Syrups")
        AddOnPage(oSession, sCode & "1", "Eye Drops")
        Assert.Equal({"Eye Drops", "Syrups"}, oSession.Values("$hdnMedCatName"))
        Assert.Equal({sCode & "1", sCode & "2"}, oSession.Values("$hdnMedCatCode"))

        AddOnPage(oSession, "", "Tablets")
        Assert.Contains("ShowError('Warning','Medicine Category not selected')", oSession.Html)
        AddOnPage(oSession, sCode & "2", "Syrups")
        Assert.Contains("ShowError('Warning','Requested Medicine Category Already Added')", oSession.Html)
        Assert.Equal({"Eye Drops", "Syrups"}, oSession.Values("$hdnMedCatName"))
    End Sub

    <Fact>
    Public Sub RemoveCategory_DropsThatRowOnly()
        Dim sCode As String = NewCode()
        Dim oSession As SiteSession = SiteSession.SignedIn(NewCode())
        AddOnPage(oSession, sCode & "1", "Creams")
        AddOnPage(oSession, sCode & "2", "Drops")
        ' The first delete button sits on the Creams row, so only the Drops code is left.
        oSession.ClickImage(oSession.FieldName("DietListingimgDelete"))
        Assert.Equal({sCode & "2"}, oSession.Values("$hdnMedCatCode"))
    End Sub

    <Fact>
    Public Sub Process_ShowsTheFirstBrokenRule()
        Dim oSession As SiteSession = SiteSession.SignedIn(NewCode())
        ' Each case changes one good entry and names the first rule the result breaks. A txtMax of
        ' 3 equals txtMin, a txtMax of 4 is below the medium level 5, a txtRMed of 6 equals the
        ' maximum level, and a From of 12/05 lies after the To of 11/05. With no change and no
        ' category added, only the category rule is left.
        Dim oCases As New Dictionary(Of String, Dictionary(Of String, String)) From {
            {"Enter From Date", New Dictionary(Of String, String) From {{"txtFromDate", ""}}},
            {"Maximum Reorder Level Cannot be Empty", New Dictionary(Of String, String) From {{"txtRMax", ""}}},
            {"Error in To Date", New Dictionary(Of String, String) From {{"txtToDate", "2001-05-11"}}},
            {"From Date cannot be greater than To Date", New Dictionary(Of String, String) From {{"txtFromDate", "12/05/2001"}}},
            {"Minimum Quantity and Maximum Quantity cannot be same", New Dictionary(Of String, String) From {{"txtMax", "3"}}},
            {"Medium Reorder Level Must be Less than Maximum Quantity", New Dictionary(Of String, String) From {{"txtMax", "4"}}},
            {"Reorder Level Quantity Cannot be Same", New Dictionary(Of String, String) From {{"txtRMed", "6"}}},
            {"Select any Medicine Category ", Nothing}}
        ' Entries sets all seven fields on each post, so a value left on the page by the previous
        ' case is overwritten.
        For Each oCase In oCases
            oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001", oCase.Value))
            Assert.Contains("ShowError('Warning','" & oCase.Key & "')", oSession.Html)
        Next
    End Sub

    <Fact>
    Public Sub Process_ReportsNoDataWhenNothingSold()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold)
        ' The fresh category's items have no sales in January 1999, so the page has nothing to
        ' list.
        oSession.Post("btnLoad", Entries("01/01/1999", "11/01/1999"))
        Assert.Contains("ShowError('Warning','No Data Found')", oSession.Html)
    End Sub

    <Fact>
    Public Sub Process_ProposesEachSoldItemsValuesFromItsSalesInThePeriod()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold)
        oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001"))

        ' 31 sold in the 10 days from 01/05 to 11/05, both included: each value is 31 x multiplier / 10, rounded up.
        Assert.Equal({sSold}, oSession.Values("$hdnItCode"))
        Assert.Equal({"10"}, oSession.Values("$txtMin"))
        Assert.Equal({"28"}, oSession.Values("$txtMax"))
        Assert.Equal({"13"}, oSession.Values("$txtRMin"))
        Assert.Equal({"16"}, oSession.Values("$txtRMed"))
        Assert.Equal({"19"}, oSession.Values("$txtRMax"))
        ' The headline shows the dates as dd-MMM-yyyy and the multipliers as entered, not the
        ' values worked out per item.
        Assert.Contains("Reorder Level Updation from 01-May-2001 To 11-May-2001", oSession.Html)
        Assert.Contains(" [ Minimum : 3 ][ Maximum : 9 ]", oSession.Html)
        Assert.Contains(" [ Minimum : 4 ][ Medium : 5 ][ Maximum : 6 ] ", oSession.Html)
        Assert.Contains("ChagePageView();", oSession.Html)
    End Sub

    <Fact>
    Public Sub Save_StoresTheEditedRowsForTheModuleAndRefusesARowThatBreaksARule()
        Dim sModule As String = NewCode()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold, sModule)
        oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001"))
        Dim sMedium As String = oSession.FieldName("$txtRMed")
        ' A row of ones for the sold item shows that a refused save leaves it alone and that an
        ' accepted one replaces all five values.
        Sql("INSERT INTO reorder_setting VALUES (@p0, @p1, 1, 1, 1, 1, 1)", sModule, sSold)

        ' A medium level of 12 is below the row's minimum level of 13, so the save is refused and
        ' the row view stays open.
        oSession.Post("", New Dictionary(Of String, String) From {{sMedium, "12"}, {"SaveButton", "Save"}})
        Assert.Contains("ShowError('Warning','Minimum Reorder Level cannot be greater than Medium Reorder Level')", oSession.Html)
        Assert.Contains("ChagePageView();", oSession.Html)
        Assert.Equal("1,1,1,1,1", Setting(sModule, sSold))

        ' 17.5 lies between 13 and 19, so it is saved as typed, fraction included, beside the
        ' row's four worked-out values.
        oSession.Post("", New Dictionary(Of String, String) From {{sMedium, "17.5"}, {"SaveButton", "Save"}})
        Assert.Contains("ShowError('Info','Data Saved')", oSession.Html)
        Assert.Equal("10,28,13,17.5,19", Setting(sModule, sSold))
        Assert.Empty(oSession.Values("$hdnItCode"))
        Assert.Empty(oSession.Values("$hdnMedCatCode"))
    End Sub

    <Fact>
    Public Sub Save_StoresNoRowWhenOneRowFailsAndShowsUnableToSave()
        Dim sModule As String = NewCode()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold, sModule)
        ' A sale of 5 on 2 May puts the unsold item inside the period too, so the list has two
        ' rows.
        Sql("INSERT INTO pharmacy_sale VALUES (@p0, @p1, 5)", sUnsold, #5/2/2001#)
        oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001"))
        Assert.Equal(2, oSession.Values("$hdnItCode").Count)

        ' The second row names an item that does not exist, so the database refuses it.
        oSession.Post("", New Dictionary(Of String, String) From {{oSession.FieldNames("$hdnItCode")(1), "missing"}, {"SaveButton", "Save"}})
        Assert.Contains("ShowError('Error','Unable to save')", oSession.Html)
        ' SaveItems commits only after every row, so the first row's insert is undone as well.
        ' count(*) comes back as bigint, hence 0L.
        Assert.Equal(0L, Sql("SELECT count(*) FROM reorder_setting WHERE module = @p0", sModule))
    End Sub

    <Fact>
    Public Sub Process_TakesEveryCategoryWhenAllAreChosenAndASingleDayAsOne()
        ' A random day from 1950 onward makes it unlikely that another run's sales fall on it.
        ' With every category chosen, any item sold that day would be listed too.
        Dim dtDay As Date = #1/1/1950#.AddDays(New Random().Next(20000))
        Dim sCategory As String = NewCode(), sItem As String = NewCode()
        AddCategory(sCategory, "All " & sCategory)
        AddItem(sItem, "Item " & sItem, sCategory, (dtDay, 7D))
        Dim oSession As SiteSession = SiteSession.SignedIn(NewCode())
        oSession.Post("chkAll", New Dictionary(Of String, String) From {{"chkAll", "on"}})
        oSession.Post("btnLoad", Entries(dtDay.ToString("dd/MM/yyyy"), dtDay.ToString("dd/MM/yyyy")))
        Assert.Equal({sItem}, oSession.Values("$hdnItCode"))
        ' 7 sold with From equal to To counts as one day: 7 x 3 / 1 = 21.
        Assert.Equal({"21"}, oSession.Values("$txtMin"))
    End Sub

    <Fact>
    Public Sub SetReorderLevelAsZero_DoesNothingUnconfirmedElseZeroesTheUnsoldItemsLevelsOnly()
        Dim sModule As String = NewCode()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold, sModule)
        ' The unsold item already has stock 2 and 9 and levels 3, 4 and 5 for the module.
        Sql("INSERT INTO reorder_setting VALUES (@p0, @p1, 2, 9, 3, 4, 5)", sModule, sUnsold)

        ' A hidConfirm of 0 is a declined confirmation: no message shows and the row stays as it
        ' was.
        oSession.Post("BtnSetRLevel", Entries("01/05/2001", "11/05/2001", New Dictionary(Of String, String) From {{"hidConfirm", "0"}}))
        Assert.DoesNotContain("ShowError(", oSession.Html)
        Assert.Equal("2,9,3,4,5", Setting(sModule, sUnsold))

        ' Once confirmed, the three levels become 0 while the stock values stay, the same split
        ' that the conflict clause of InsertReorderSettingsForUpdate makes.
        oSession.Post("BtnSetRLevel", Entries("01/05/2001", "11/05/2001", New Dictionary(Of String, String) From {{"hidConfirm", "1"}}))
        Assert.Contains("ShowError('Info','Data Saved')", oSession.Html)
        Assert.Equal("2,9,0,0,0", Setting(sModule, sUnsold))
        ' The sold item gets no row at all.
        Assert.Null(Setting(sModule, sSold))
    End Sub

    <Fact>
    Public Sub BackKeepsTheEntriesAndCancelClearsBothLists()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold)
        oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001"))
        Dim sCategories As List(Of String) = oSession.Values("$hdnMedCatCode")

        ' Back drops the item rows but keeps the categories and every entry, down to the maximum
        ' level 6 from GoodEntries.
        oSession.Post("BackButton")
        Assert.Empty(oSession.Values("$hdnItCode"))
        Assert.Equal(sCategories, oSession.Values("$hdnMedCatCode"))
        Assert.Equal("01/05/2001", oSession.Fields()("txtFromDate"))
        Assert.Equal("6", oSession.Fields()("txtRMax"))
        Assert.Contains("changeToPageLoadView();", oSession.Html)

        ' Loading again from the kept entries brings the rows back. Cancel then clears both lists
        ' and emits the script that blanks the Clear fields.
        oSession.Post("btnLoad")
        oSession.Post("CancelButton")
        Assert.Empty(oSession.Values("$hdnItCode"))
        Assert.Empty(oSession.Values("$hdnMedCatCode"))
        Assert.Contains("$('.Clear').val('');", oSession.Html)
    End Sub

    <Fact>
    Public Sub AFailureIsLoggedAndShowsUnableToProcess()
        Dim sSold As String = Nothing, sUnsold As String = Nothing
        Dim oSession As SiteSession = SessionWithSales(sSold, sUnsold)
        ' A txtMax of "nine" is not a number, so processing fails and the message is logged with
        ' the bad value in it.
        oSession.Post("btnLoad", Entries("01/05/2001", "11/05/2001", New Dictionary(Of String, String) From {{"txtMax", "nine"}}))
        Assert.Contains("ShowError('Warning','Unable to Process')", oSession.Html)
        ' The file is named yyyyMMdd.log, as AddToLogFile names it. It is read from App_Data/Logs
        ' under the site's source folder.
        Dim sLog As String = IO.File.ReadAllText(IO.Path.Combine(SiteSession.SourceFolder, "App_Data/Logs", Date.Now.ToString("yyyyMMdd") & ".log"))
        Assert.Contains("Method : Process , Exception: ", sLog)
        Assert.Contains("nine", sLog)
    End Sub

End Class
