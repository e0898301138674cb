Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Reads categories and sales, and writes reorder settings, in the PostgreSQL database named by the
    ''' Stores connection string. Settings are kept by module; sales are read whatever the module.
    ''' </summary>
    Public Class IndentBLL

        ' The chosen categories, or every category when the list is the single entry "ALL".
        Private Const CategoryFilter As String = "(@all OR i.mc_code = ANY(@categories))"

        ''' <summary>
        ''' The categories (MC_CODE, MCC_DESC) whose name begins with the text, any case, by name. The
        ''' screen asks with the action "Get".
        ''' </summary>
        Public Function GetMedicineCategory(ByVal sText As String, ByVal sAction As String) As DataTable
            Return Fill("SELECT mc_code AS ""MC_CODE"", mcc_desc AS ""MCC_DESC"" FROM medicine_category " &
                        "WHERE starts_with(lower(mcc_desc), lower(@text)) ORDER BY mcc_desc",
                        New NpgsqlParameter("text", If(sText, "")))
        End Function

        ''' <summary>
        ''' Each item of the chosen categories that sold in the period, both dates included, with its total
        ''' quantity.
        ''' </summary>
        Public Function GetReorderList(ByVal objDto As ReorderSettingsDto, ByVal sModule As String) As DataTable
            Return Fill("SELECT i.itc_desc AS ""ITC_DESC"", c.mcc_desc AS ""MCC_DESC"", SUM(s.quantity) AS ""SALES"", " &
                        "i.it_code AS ""IT_CODE"" FROM item i JOIN medicine_category c ON c.mc_code = i.mc_code " &
                        "JOIN pharmacy_sale s ON s.it_code = i.it_code " &
                        "WHERE s.sale_date BETWEEN @from AND @to AND " & CategoryFilter &
                        " GROUP BY i.it_code, i.itc_desc, c.mcc_desc ORDER BY c.mcc_desc, i.itc_desc",
                        PeriodAndCategories(objDto))
        End Function

        ''' <summary>
        ''' The items (IT_CODE) of the chosen categories that did not sell in the period.
        ''' </summary>
        Public Function GetReorderListForUpdate(ByVal objDto As ReorderSettingsDto, ByVal sModule As String) As DataTable
            Return Fill("SELECT i.it_code AS ""IT_CODE"" FROM item i WHERE " & CategoryFilter &
                        " AND NOT EXISTS (SELECT 1 FROM pharmacy_sale s WHERE s.it_code = i.it_code " &
                        "AND s.sale_date BETWEEN @from AND @to) ORDER BY i.it_code",
                        PeriodAndCategories(objDto))
        End Function

        ''' <summary>
        ''' Writes each listed item's five values for the module, adding or replacing its row. All or nothing.
        ''' </summary>
        Public Function InsertReorderSettings(ByVal objDto As ReorderSettingsDto, ByVal sModule As String) As Boolean
            Return SaveItems(objDto, sModule, "ON CONFLICT (module, it_code) DO UPDATE SET min_stock = EXCLUDED.min_stock, " &
                             "max_stock = EXCLUDED.max_stock, min_rol = EXCLUDED.min_rol, med_rol = EXCLUDED.med_rol, " &
                             "max_rol = EXCLUDED.max_rol")
        End Function

        ''' <summary>
        ''' Sets the three reorder levels of each listed item for the module, adding the row where it is
        ''' missing and leaving the stock values of an existing row as they are. All or nothing.
        ''' </summary>
        Public Function InsertReorderSettingsForUpdate(ByVal objDto As ReorderSettingsDto, ByVal sModule As String) As Boolean
            Return SaveItems(objDto, sModule, "ON CONFLICT (module, it_code) DO UPDATE SET min_rol = EXCLUDED.min_rol, " &
                             "med_rol = EXCLUDED.med_rol, max_rol = EXCLUDED.max_rol")
        End Function

        Private Function SaveItems(ByVal objDto As ReorderSettingsDto, ByVal sModule As String, ByVal sOnConflict As String) As Boolean
            Try
                Using objCon As NpgsqlConnection = Open()
                    Using objTran As NpgsqlTransaction = objCon.BeginTransaction()
                        For Each objItem As ReorderSettingsItemDto In objDto.ReordeItem
                            Using objCmd As New NpgsqlCommand("INSERT INTO reorder_setting (module, it_code, min_stock, max_stock, " &
                                                              "min_rol, med_rol, max_rol) VALUES (@module, @it_code, @min_stock, " &
                                                              "@max_stock, @min_rol, @med_rol, @max_rol) " & sOnConflict, objCon, objTran)
                                objCmd.Parameters.AddWithValue("module", sModule)
                                objCmd.Parameters.AddWithValue("it_code", objItem.ReorderItCode)
                                objCmd.Parameters.AddWithValue("min_stock", objItem.ReorderMin)
                                objCmd.Parameters.AddWithValue("max_stock", objItem.ReorderMax)
                                objCmd.Parameters.AddWithValue("min_rol", objItem.ReorderRMin)
                                objCmd.Parameters.AddWithValue("med_rol", objItem.ReorderRMed)
                                objCmd.Parameters.AddWithValue("max_rol", objItem.ReorderRMax)
                                objCmd.ExecuteNonQuery()
                            End Using
                        Next
                        objTran.Commit()
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Call New GenFunction().AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message, ex)
                Return False
            End Try
        End Function

        Private Function PeriodAndCategories(ByVal objDto As ReorderSettingsDto) As NpgsqlParameter()
            Dim bAll As Boolean = objDto.ReorderMedCat.Count = 1 AndAlso objDto.ReorderMedCat(0) = "ALL"
            Return {New NpgsqlParameter("from", objDto.ReorderFromDate.Date), New NpgsqlParameter("to", objDto.ReorderToDate.Date),
                    New NpgsqlParameter("all", bAll), New NpgsqlParameter("categories", objDto.ReorderMedCat.ToArray())}
        End Function

        Private Function Fill(ByVal sSql As String, ByVal ParamArray objParams() As NpgsqlParameter) As DataTable
            Dim objDtb As New DataTable
            Using objCon As NpgsqlConnection = Open()
                Using objCmd As New NpgsqlCommand(sSql, objCon)
                    objCmd.Parameters.AddRange(objParams)
                    Using objAdapter As New NpgsqlDataAdapter(objCmd)
                        objAdapter.Fill(objDtb)
                    End Using
                End Using
            End Using
            Return objDtb
        End Function

        Private Function Open() As NpgsqlConnection
            Dim objCon As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Stores").ConnectionString)
            objCon.Open()
            Return objCon
        End Function

    End Class

End Namespace
