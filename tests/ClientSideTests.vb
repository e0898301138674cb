Imports System.Net.Http
Imports Xunit

''' <summary>
''' What the page's scripts reach on the server: the category suggestions and the visible Save.
''' </summary>
Public Class ClientSideTests

    <Fact>
    Public Sub CategorySuggestions_GiveTheCategoriesThatBeginWithTheTextByNameOnlyToASignedInUser()
        ' Three categories carry the fresh code, two beginning with "sg" and one only containing
        ' it, and the term is sent in capitals. The answer therefore checks both the case-blind
        ' prefix match and the order by name, which puts Drops first though it was added second.
        Dim sCode As String = NewCode()
        AddCategory(sCode & "2", "sg" & sCode & " Syrups")
        AddCategory(sCode & "1", "sg" & sCode & " Drops")
        AddCategory(sCode & "3", "Other sg" & sCode)
        Dim sUrl As String = SiteSession.BaseUrl & "/Indent/MedicineCategory.ashx?term=SG" & sCode

        Dim oSession As SiteSession = SiteSession.SignedIn("PH")
        oSession.Send(HttpMethod.Get, sUrl)
        Assert.Equal("[{""MC_CODE"":""" & sCode & "1"",""MCC_DESC"":""sg" & sCode & " Drops""}," &
                     "{""MC_CODE"":""" & sCode & "2"",""MCC_DESC"":""sg" & sCode & " Syrups""}]", oSession.Html)

        ' A session without the sign-in cookie is redirected by CheckSession, and HttpClient
        ' follows the redirect, so the answer is the sign-in form and shows none of the
        ' categories.
        oSession = New SiteSession("PH")
        oSession.Send(HttpMethod.Get, sUrl)
        Assert.DoesNotContain(sCode, oSession.Html)
        Assert.Contains("name=""UserName""", oSession.Html)
    End Sub

    <Fact>
    Public Sub VisibleSave_SavesLikeTheHiddenOne()
        Dim sModule As String = NewCode()
        Dim sCategory As String = NewCode()
        Dim sItem As String = NewCode()
        AddCategory(sCategory, "Vs " & sCategory)
        AddItem(sItem, "Item " & sItem, sCategory, (#6/2/2002#, 10D))
        Dim oSession As SiteSession = SiteSession.SignedIn(sModule)
        ReorderLevelSettingsTests.AddOnPage(oSession, sCategory, "Vs " & sCategory)
        oSession.Post("btnLoad", New Dictionary(Of String, String) From {{"txtFromDate", "01/06/2002"}, {"txtToDate", "03/06/2002"},
            {"txtMin", "1"}, {"txtMax", "5"}, {"txtRMin", "2"}, {"txtRMed", "3"}, {"txtRMax", "4"}})

        ' An empty event target with btnSave among the fields is how a browser sends a submit
        ' button's click.
        oSession.Post("", New Dictionary(Of String, String) From {{"btnSave", "Save [Alt+S]"}})
        Assert.Contains("ShowError('Info','Data Saved')", oSession.Html)
        ' 10 sold over the two days from 01/06 to 03/06 gives 10 x 1 / 2 = 5 and 10 x 5 / 2 = 25
        ' for the stock values, then 10, 15 and 20 for the levels.
        Assert.Equal("5,25,10,15,20", ReorderLevelSettingsTests.Setting(sModule, sItem))
    End Sub

End Class
