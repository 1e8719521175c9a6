''' <summary>
''' dalreZa's settings files, in a folder that bin/ccAzure.dat names (tests that touch the settings
''' folder are in the collection "Forms", so they never run side by side).
''' </summary>
<Collection("Forms")>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Uses forward slashes, and root itself must be written into ccAzure.dat before any settings
    ''' call.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "dalreZa-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly azureFile As String = Path.Combine(Path.GetDirectoryName(GetType(dalreZa.Helper).Assembly.Location), "ccAzure.dat")
    ''' <summary>
    ''' The file's earlier contents, or Nothing if there was none, so Dispose can put things back.
    ''' </summary>
    Private ReadOnly savedAzureFile As String = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)

    Public Sub New()
        ' Settings live in a subfolder named after the current user.
        Directory.CreateDirectory(root & Environment.UserName)
        ' The settings folder is the first line of ccAzure.dat, which sits beside the dalreZa
        ' assembly.
        File.WriteAllText(azureFile, root & Environment.NewLine)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores ccAzure.dat, or removes it if the test created it.
        If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub BranchesRoundTripAndFindByName()
        Dim settings As New dalreZa.Branches With {.Branches = {
            New dalreZa.Branches.Branch With {.name = "Main", .Path = "/data/Main/"},
            New dalreZa.Branches.Branch With {.name = "North", .Path = "/data/North/", .EmailFontSize = 11}}}
        dalreZa.Branches.SaveSettings(settings)

        Dim xml = File.ReadAllText(root & Environment.UserName & "/Branches.xml")
        Assert.Contains("<Branch name=""North"">", xml)
        ' After the root tag is stripped, no bare Branches element may remain, so the branches are
        ' written straight under the root.
        Assert.DoesNotContain("<Branches>", xml.Replace("<Branches xmlns", ""))

        Dim back = dalreZa.Branches.GetSettings()
        Assert.Equal(2, back.Branches.Length)
        ' Items and Branches must be the same array, not copies.
        Assert.Same(back.Items, back.Branches)
        ' Lookups by name and by path ignore case, and an unknown name gives Nothing.
        Assert.Equal(11, dalreZa.Branches.GetCurrentByName("NORTH").EmailFontSize)
        Assert.Equal("/data/North/", dalreZa.Branches.GetCurrentByPath("/data/north/").Path)
        Assert.Null(dalreZa.Branches.GetCurrentByName("South"))
    End Sub

    <Fact>
    Public Sub PersonalAndCompanyOptionsRoundTrip()
        Dim personal As New dalreZa.TelteNex With {.MRUCompany = "Main", .Width = 1234}
        dalreZa.TelteNex.SaveSettings(personal)
        Dim readBack = dalreZa.TelteNex.GetSettings()
        Assert.Equal("Main", readBack.MRUCompany)
        ' Width reads back as a Long.
        Assert.Equal(1234L, readBack.Width)

        Dim company As New dalreZa.CompanyOptions With {.ClosingAmount = 450.5}
        dalreZa.CompanyOptions.SaveSettings(company, root)
        ' Company options are written as Options.xml directly in the folder given.
        Assert.True(File.Exists(root & "Options.xml"))
        Assert.Equal(450.5, dalreZa.CompanyOptions.GetSettings(root).ClosingAmount)
        ' Reading from a folder that does not exist gives Nothing rather than an error.
        Assert.Null(dalreZa.CompanyOptions.GetSettings(root & "missing/"))
    End Sub

    <Fact>
    Public Sub SavingCompanyOptionsToAMissingFolderIsReported()
        ' Saving into a missing folder must throw.
        Assert.ThrowsAny(Of Exception)(Sub() dalreZa.CompanyOptions.SaveSettings(New dalreZa.CompanyOptions, root & "missing/"))
    End Sub

End Class
