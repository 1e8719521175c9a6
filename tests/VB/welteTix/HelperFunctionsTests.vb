' Checks welteTix.HelperFunctions, each call on its own, with no data files or back end. A list of
' parties goes into BuildBuyerSellerMemoNames, which returns name phrases. Closing-type numbers
' become descriptions, a credentials string is split, and a remittance object is serialized to
' XML.
Imports welteTix

''' <summary>
''' The rules in welteTix.HelperFunctions that 010's file, partner and remittance jobs write or
''' read: buyer/seller name fields, closing types, Westcor keys and TheFund's upload XML.
''' </summary>
Public Class HelperFunctionsTests

    ''' <summary>
    ''' Builds one party, with an empty attach and joining text unless given.
    ''' </summary>
    Private Shared Function Party(flag As String, order As Integer, name As String, Optional attach As String = "", Optional joining As String = "") As ccLink.BSINFO
        Return New ccLink.BSINFO With {.BSFLAG = flag, .BSORDER = order, .BSNAME = name, .BSATTACH = attach, .BSJOINING = joining}
    End Function

    <Fact>
    Public Sub FileNameFieldsAreBuiltFromItsPartiesInOrder()
        ' Given out of order, with a seller whose name is empty.
        Dim parties As New List(Of ccLink.BSINFO) From {
            Party("B", 2, "Mary Smith", joining:=", husband and wife"), Party("S", 2, ""), Party("B", 3, "Ann Lee"),
            Party("S", 1, "Acme LLC"), Party("B", 1, "John Smith", "aka Jack Smith", "and")}

        Dim phrases = HelperFunctions.BuildBuyerSellerMemoNames(parties)

        ' Buyers come out sorted by order. The first two are separated by ", " and the last is
        ' preceded by " And ".
        Assert.Equal("John Smith, Mary Smith And Ann Lee", phrases.buyerNames)
        ' Each name carries its attach text after ", ", then its joining text: "and" is set off by
        ' spaces, while one that starts with a comma follows the name directly and is followed by
        ' a space.
        Assert.Equal("John Smith, aka Jack Smith and Mary Smith, husband and wife Ann Lee", phrases.buyerNamesAttach)
        Assert.Equal("John Smith and Mary Smith, husband and wife Ann Lee", phrases.buyerNamesJoined)
        ' The empty-named seller is left out, so all three seller phrases are the one remaining
        ' name.
        Assert.Equal({"Acme LLC", "Acme LLC", "Acme LLC"}, {phrases.sellerNames, phrases.sellerNamesAttach, phrases.sellerNamesJoined})
    End Sub

    <Fact>
    Public Sub ClosingTypesAndWestcorKeysRead()
        Assert.Equal("VA", HelperFunctions.GetClosingTypeDescription(loanType.VA))
        Assert.Equal("Cash", HelperFunctions.GetClosingTypeDescription(3))
        Assert.Equal("USDA Rural Development", HelperFunctions.GetClosingTypeDescription(loanType.USDARuralDevelopment))
        ' A number with no closing type gives an empty string, not an error.
        Assert.Equal("", HelperFunctions.GetClosingTypeDescription(42))

        Dim westcor = HelperFunctions.SplitWestorCredentials("agent@title.com,A-12")
        Assert.Equal({"agent@title.com", "A-12"}, {westcor.EmailAddress, westcor.AgentNumber})
        ' Split on the comma. "," and Nothing both give two empty strings rather than throwing.
        westcor = HelperFunctions.SplitWestorCredentials(",")
        Assert.Equal({"", ""}, {westcor.EmailAddress, westcor.AgentNumber})
        westcor = HelperFunctions.SplitWestorCredentials(Nothing)
        Assert.Equal({"", ""}, {westcor.EmailAddress, westcor.AgentNumber})
    End Sub

    <Fact>
    Public Sub TheFundUploadSerializesUnderItsOwnNamespace()
        Dim upload As New TheFundRemit.UploadPolicy With {.Cred = New TheFundRemit.Cred With {.Username = "agent", .Password = "pw"}}

        ' Given an empty string and an empty list, the output still begins with a UTF-8
        ' declaration, declares no xsi namespace, and puts the root and its lower-case child
        ' elements in the remittance namespace.
        Dim xml = HelperFunctions.SerializeObject(upload, GetType(TheFundRemit.UploadPolicy), "", New List(Of String))

        Assert.StartsWith("<?xml version=""1.0"" encoding=""utf-8""?>", xml)
        Assert.DoesNotContain("xmlns:xsi", xml)
        Dim ns As XNamespace = "http://www.thefund.com/fundpolicymanager"
        Dim root = XElement.Parse(xml)
        Assert.Equal(ns + "UploadPolicy", root.Name)
        Assert.Equal("agent", root.Element(ns + "cred").Element(ns + "username").Value)
    End Sub
End Class
