' Checks welteTix's helper rules and its WCF contracts directly, without the company data used by
' the DAL tests. The helper cases trace how text input is normalized, and how unknown input comes
' back as an empty string. The contract cases read names and actions from the attributes and
' serialize a real object. Each test builds its own inputs, and only the DataPaths case touches
' disk, in a temp folder it deletes.
Imports System.Runtime.Serialization
Imports System.ServiceModel.Description

''' <summary>
''' 010 welteTix's shared rules and contracts, through its own classes.
''' </summary>
Public Class WelteTixTests

    <Fact>
    Public Sub PhoneNumbersAndFileNamesFormat()
        ' Separators are dropped and the last seven digits form the local number. With eleven
        ' digits, the leading four go in the parentheses.
        Assert.Equal("(555) 123-4567", welteTix.HelperFunctions.PhoneNumberFormat("555.123.4567"))
        Assert.Equal("(1555) 123-4567", welteTix.HelperFunctions.PhoneNumberFormat("1-555-123-4567"))
        Assert.Equal("", welteTix.HelperFunctions.PhoneNumberFormat(""))
        ' Outer spaces are trimmed, and each character barred from Windows file names gets a fixed
        ' substitute: / ! : ^ \ @ | # ? $ * % < ( > ) and the quote becomes _.
        Assert.Equal("12!34^5", welteTix.HelperFunctions.ValidFileName(" 12/34:5 "))
        Assert.Equal("A@B#C$D%E(F)G_", welteTix.HelperFunctions.ValidFileName("A\B|C?D*E<F>G"""))
    End Sub

    <Fact>
    Public Sub StateNamesAndInitials()
        ' Names match regardless of case and surrounding spaces, and dotted initials such as N.J.
        ' resolve too.
        Assert.Equal("NJ", welteTix.HelperFunctions.StateNameToInitials(" new jersey "))
        Assert.Equal("DC", welteTix.HelperFunctions.StateNameToInitials("District of Columbia"))
        Assert.Equal("NJ", welteTix.HelperFunctions.StateNameToInitials("N.J."))
        ' Unknown input yields an empty string rather than an error, in both directions.
        Assert.Equal("", welteTix.HelperFunctions.StateNameToInitials("ZZ"))
        Assert.Equal("New Jersey", welteTix.HelperFunctions.StateInitialsToName("nj"))
        Assert.Equal("", welteTix.HelperFunctions.StateInitialsToName("Jersey"))
        ' Passing True puts an entry with an empty abbreviation first. Without it, the list has 52
        ' entries.
        Assert.Equal("", welteTix.StateRoutinesClass.LoadStates(True)(0).abbreviation)
        Assert.Equal(52, welteTix.StateRoutinesClass.LoadStates(False).Count)

        Dim city = "Newark, NJ 07102", state = "", zip = ""
        ' The three arguments are changed in place: zip and state are split off the end, and only
        ' the city is left in the first.
        Call New welteTix.StateRoutinesClass().DecodeCityStateZipBackwards(city, state, zip)
        Assert.Equal({"Newark", "NJ", "07102"}, {city, state, zip})
    End Sub

    <Fact>
    Public Sub ApplyToCellReusedForARowWithNoPolicyShowsNoneChosen()
        Dim cell As New welteTix.RadioButtonCellElementApplyTo(Nothing, Nothing)
        cell.Value = 1
        ' The second child is the radio button that value 1 turns on.
        Dim owners = CType(cell.Children(1), Telerik.WinControls.UI.RadRadioButtonElement)
        Assert.Equal(Telerik.WinControls.Enumerations.ToggleState.On, owners.ToggleState)
        ' The grid hands the element to a row whose apply-to value is null.
        cell.Value = Nothing
        ' The null value must turn the button off rather than keep the previous row's state.
        Assert.Equal(Telerik.WinControls.Enumerations.ToggleState.Off, owners.ToggleState)
    End Sub

    <Fact>
    Public Sub DataPathsLayOutTheCompanyFolder()
        Dim root = Path.Combine(Path.GetTempPath(), "welteTix-" & Guid.NewGuid().ToString("N")) & "/"
        Try
            ' Constructing DataPaths creates the company's subfolders under the root, which the
            ' loop then checks.
            Dim paths As New welteTix.DataPaths(root)
            ' Path properties append backslash-separated folders to the root as given, with a
            ' trailing backslash.
            Assert.Equal(root & "DATA\ARCHIVE DOCUMENTS\", paths.ArchivedDocumentsPath)
            Assert.Equal(root & "ESCROW ACCOUNTING\REPORTS\", paths.EscrowReportsPath)
            For Each folder In {"DATA/CHECK WORKUP", "DATA/TEN99 WORKUP", "DATA/LOGS", "DOCUMENTS/PACKAGES",
                                "CALENDARS", "PARAGRAPHS", "PICTURES", "REPORTS", "STATECOUNTY", "TEMPLATES",
                                "UNDERWRITERS", "VARIABLES", "MAILBOXES"}
                Assert.True(Directory.Exists(root & folder), folder)
            Next
        Finally
            ' Removes the folders DataPaths created, even when an assertion fails.
            Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub BackEndDataContractSerializesUnderItsContractNames()
        Dim hoa As New welteTix.ccLink.tblHOAID With {.CCMasterID = 42, .DocumentID = "D-1"}
        Dim ser As New DataContractSerializer(GetType(welteTix.ccLink.tblHOAID))
        Dim xml As XElement
        Using ms As New MemoryStream()
            ser.WriteObject(ms, hoa)
            xml = XElement.Parse(Text.Encoding.UTF8.GetString(ms.ToArray()))
            ' The stream is rewound so the same bytes deserialize, showing CCMasterID survives a
            ' round trip.
            ms.Position = 0
            Assert.Equal(42L, DirectCast(ser.ReadObject(ms), welteTix.ccLink.tblHOAID).CCMasterID)
        End Using
        ' The element namespace is the one the data contract declares, not the type's .NET
        ' namespace.
        Dim ns As XNamespace = "http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"
        Assert.Equal(ns + "tblHOAID", xml.Name)
        Assert.Equal("42", xml.Element(ns + "CCMasterID").Value)
        Assert.Equal("D-1", xml.Element(ns + "DocumentID").Value)
    End Sub

    <Fact>
    Public Sub ServiceContractsLoadWithTheirActions()
        Dim telteNex = ContractDescription.GetContract(GetType(welteTix.ccLink.ITelteNex))
        ' With no explicit actions, each action is the contract namespace, contract name and
        ' operation name joined by slashes.
        Assert.Equal("ccLink.ITelteNex", telteNex.ConfigurationName)
        Dim op = telteNex.Operations.Find("GetDisclosureByFile")
        Assert.Equal("http://tempuri.org/ITelteNex/GetDisclosureByFile", op.Messages(0).Action)

        Dim sytato = ContractDescription.GetContract(GetType(welteTix.Sytato.WebServicesSoap))
        ' The SOAP client's action is the namespace followed directly by the operation, with no
        ' contract name between.
        Assert.Equal("http://tempuri.org/LoginCustomer", sytato.Operations.Find("LoginCustomer").Messages(0).Action)
    End Sub
End Class
