Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The blood bank's screened donors and bleeding records, read from the SQLite database that
    ''' web.config's "BloodBank" connection string names (schema: App_Data/BloodBank.sql).
    ''' </summary>
    Public Class BloodBankBLL

        ''' <summary>
        ''' The screened donors of one status and HoCode. Each of the seven leading values filters its
        ''' column as in <see cref="Search"/>.
        ''' </summary>
        Public Function GetScreenedInfo(ByVal ScreeningCode As String, ByVal DonorID As String, ByVal DonorType As String,
                                        ByVal DonorName As String, ByVal BloodGroup As String, ByVal LabTechnician As String,
                                        ByVal DOC_NAME As String, ByVal Status As String, ByVal HoCode As String) As DataTable
            Dim Cmd As New SqliteCommand("SELECT ScreeningCode, DonorID, DonorType, DonorName, BloodGroup, MaxBloodDrawn, Hemo, BFtypes, " &
                                         "Diagonise, Bsc_Examremarks, LabTechnician, BleedingRecommendation, DOC_NAME, DPC_DESC " &
                                         "FROM ScreenedDonors WHERE Status = @Status AND HoCode = @HoCode")
            Cmd.Parameters.AddWithValue("@Status", Status)
            Return Search(Cmd, HoCode, "ScreeningCode", {{"ScreeningCode", ScreeningCode}, {"DonorID", DonorID}, {"DonorType", DonorType},
                          {"DonorName", DonorName}, {"BloodGroup", BloodGroup}, {"LabTechnician", LabTechnician}, {"DOC_NAME", DOC_NAME}})
        End Function

        ''' <summary>
        ''' The bleeding records of one HoCode, filtered by each search value as in <see cref="Search"/>.
        ''' Every caller passes False as the first value, and it selects nothing here.
        ''' </summary>
        Public Function GetBleededDonorsDetails(ByVal Reserved As Boolean, ByVal DonorType As String, ByVal DonorID As String,
                                                ByVal DonorName As String, ByVal BloodGroup As String, ByVal BleedingRefernceCode As String,
                                                ByVal WholeBloodBagNo As String, ByVal BloodVolumeInBag As String,
                                                ByVal BleedingApprovedDoctor As String, ByVal LabTechnician As String,
                                                ByVal HoCode As String) As DataTable
            Dim Cmd As New SqliteCommand("SELECT BleedingRefernceCode, BleededDate, ScreeningReferenceCode, ScreenedDate, DonorID, DonorName, " &
                                         "DonorType, Gender, BloodGroup, WholeBloodBagNo, BloodVolumeInBag, BleedingApprovedDoctor, " &
                                         "Department, LabTechnician FROM BleedingRecords WHERE HoCode = @HoCode")
            Return Search(Cmd, HoCode, "BleedingRefernceCode", {{"DonorType", DonorType}, {"DonorID", DonorID}, {"DonorName", DonorName},
                          {"BloodGroup", BloodGroup}, {"BleedingRefernceCode", BleedingRefernceCode}, {"WholeBloodBagNo", WholeBloodBagNo},
                          {"BloodVolumeInBag", BloodVolumeInBag}, {"BleedingApprovedDoctor", BleedingApprovedDoctor},
                          {"LabTechnician", LabTechnician}})
        End Function

        ''' <summary>
        ''' Runs the query for the given HoCode, ordered by one column. Each filter is a column and a
        ''' value: an empty value leaves the column unfiltered, any other keeps the rows whose column
        ''' contains it.
        ''' </summary>
        Private Function Search(ByVal Cmd As SqliteCommand, ByVal HoCode As String, ByVal OrderBy As String, ByVal Filters(,) As String) As DataTable
            Cmd.Parameters.AddWithValue("@HoCode", HoCode)
            For I As Integer = 0 To Filters.GetUpperBound(0)
                Cmd.CommandText &= " AND (@" & Filters(I, 0) & " = '' OR instr(" & Filters(I, 0) & ", @" & Filters(I, 0) & ") > 0)"
                Cmd.Parameters.AddWithValue("@" & Filters(I, 0), Filters(I, 1))
            Next
            Cmd.CommandText &= " ORDER BY " & OrderBy
            Dim Dt As New DataTable
            Using Con As New SqliteConnection(ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
                Cmd.Connection = Con
                Using Adapter As New SqliteDataAdapter(Cmd)
                    Adapter.Fill(Dt)
                End Using
            End Using
            Return Dt
        End Function

    End Class

End Namespace
