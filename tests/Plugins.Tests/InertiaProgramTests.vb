Imports System.IO
Imports GalnoRix.Intergration
Imports GalnoRix.IntergrationSDK
Imports Microsoft.Win32

''' <summary>
''' The Inertia plug-in run by Core with INERTIA "installed": its install folder
''' (HKLM\SOFTWARE\INERTIA 3\Location) is the stand-in's (stubs/Inertia), put back afterwards.
''' </summary>
Public Class InertiaProgramTests

    ''' <summary>
    ''' Climbs parent folders from the test assembly's folder until one contains stubs/Inertia. Past
    ''' the drive root, GetDirectoryName returns Nothing and Path.Combine throws.
    ''' </summary>
    Private Shared Function StandInFolder() As String
        Dim root As String = Path.GetDirectoryName(GetType(InertiaProgramTests).Assembly.Location)
        While Not Directory.Exists(Path.Combine(root, "stubs", "Inertia"))
            root = Path.GetDirectoryName(root)
        End While
        ' When BUILD_SLOT is set, for example to 2, the path is stubs/Inertia/bin/2/Debug; when it
        ' is unset, the path is stubs/Inertia/bin/Debug.
        Dim slot As String = Environment.GetEnvironmentVariable("BUILD_SLOT")
        Return Path.Combine(root, "stubs", "Inertia", "bin", If(String.IsNullOrEmpty(slot), "", slot), "Debug")
    End Function

    ''' <summary>
    ''' The case goes to INERTIA and its buildings and contents quotes, its mortgage payment cover
    ''' quote and its quote summary document come back, tied to the case's comparison reference.
    ''' </summary>
    <Fact>
    Public Sub InertiaQuotesAndDocumentsLandInTheReturnedData()
        Dim Info As New ClientInformation
        Info.Clients.Add(New Client With {.Title = "Mr", .Forenames = "John", .Surname = "Smith", .Sex = "Male", .Date_of_birth = New Date(1970, 5, 17)})
        Info.Mortgage.PropertyAddress.PostCode = "LS1 1AA"
        Info.Mortgage.PropertyAddress.PropertyType = "House Semi-Detached"
        Info.Mortgage.PropertyAddress.NumberBedrooms = 3
        Info.Mortgage.MonthlyPayment = 800
        Info.ApplicationData.ComparisonRef = "CMP-7"
        Dim Config As New Integrations
        Config.Load()
        Dim Runner As New Core With {.ClientInfo = Info}

        ' Recorded before CreateSubKey, which creates the key when absent, so the Finally block
        ' deletes the key only if this test made it. Writing under HKLM needs administrator
        ' rights.
        Dim WasInstalled As Boolean = Registry.LocalMachine.OpenSubKey("SOFTWARE\INERTIA 3") IsNot Nothing
        Dim Key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\INERTIA 3")
        ' The previous Location, or Nothing if there was none, so it can be put back afterwards.
        Dim Installed As Object = Key.GetValue("Location")
        Key.SetValue("Location", StandInFolder())
        Try
            ' A WinForms timer ticks on the UI thread's message loop every 300 ms while the
            ' plug-in shows its modal prompt, and closes every open form.
            Using Closer As New Windows.Forms.Timer With {.Interval = 300, .Enabled = True}
                ' Answers "Please click OK when finished using INERTIA".
                AddHandler Closer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList.ForEach(Sub(f) f.Close())
                ' The second argument is Assert.True's failure message, so a failed run shows
                ' Core's LastError.
                Assert.True(Runner.Start(Config.IntegrationDetails.Find(Function(d) d.Filename = "GalnoRixIntegrationInertia.dll")), Runner.LastError)
            End Using
        Finally
            ' Puts back the old Location, or removes the value if there was none, before the key
            ' is closed and possibly deleted.
            If Installed IsNot Nothing Then Key.SetValue("Location", Installed) Else Key.DeleteValue("Location")
            Key.Close()
            If Not WasInstalled Then Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\INERTIA 3")
        End Try

        Dim Quotes As List(Of InsuranceQuote) = Runner.QuoteInfo.InsuranceQuotes.Cast(Of InsuranceQuote).ToList
        ' Exactly two building quotes must carry both buildings cover and contents cover.
        Assert.Equal(2, Quotes.Where(Function(q) q.ProductType = eIntegrationType.BuildingInsurance AndAlso q.BuildingsContentsQuote.BuildingsCover AndAlso q.BuildingsContentsQuote.ContentsCover).Count)
        ' The MPPI quote's notes show the 800 monthly payment set above, formatted with two
        ' decimals as 800.00.
        Assert.Single(Quotes.Where(Function(q) q.ProductType = eIntegrationType.MPPI AndAlso q.Notes.Contains("Level Of Cover : 800.00")))
        Assert.All(Quotes, Sub(q)
                               Assert.True(q.Premium > 0)
                               ' Every quote must carry the comparison reference CMP-7 set on the
                               ' request.
                               Assert.Equal("CMP-7", q.ApplicationData.ComparisonRef)
                           End Sub)
        Dim Summary As Document = Runner.QuoteInfo.Documents(0)
        ' The first returned document is a file on disk whose text names the quoted product.
        Assert.Contains("Harbour Home Buildings and Contents", File.ReadAllText(Summary.LocalFileLocation))
    End Sub

End Class
