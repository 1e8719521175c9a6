' Turns one file's data, fetched through a TelteNexClient, into a single-row ADODB recordset that
' lives only in memory, then passes it to LinkRsToDB. The steps run in one fixed order: fetch,
' declare every field with its type and size, open, add the row, fill that row by field name,
' commit the row, then hand off. Most values are read straight from fullFile. The notes field goes
' through the form's shared _textControl, and the parcel-based fields go through ConvertToBullets.
' A failure at any step shows a message box and returns an empty list, so no partly built
' recordset reaches LinkRsToDB.
Imports System.IO

Imports ADODB
Imports welteTix.ccLink

Partial Public Class OrderExpressSubmitDocuments
    Inherits Telerik.WinControls.UI.RadForm


#Region "Ramquest"

    ''' <summary>
    ''' Builds a one-row, in-memory ADODB recordset for the file number in fileNo and fills the
    ''' fields that have a source in the full file data. It then hands the recordset to LinkRsToDB.
    ''' The Append calls fix each field's order, type and size, and the Select in the loop supplies
    ''' the values.
    ''' </summary>
    Private Function ExportRamquest() As List(Of Long)
        ' Created with no connection and no fields. Its whole schema comes from the Append calls
        ' below, and no connection is assigned to it anywhere in this method, so it stays a purely
        ' in-memory structure until LinkRsToDB receives it.
        Dim rs As New Recordset
        ' AdoFld is reused: first to set precision and scale on newly appended fields, then as the
        ' loop variable.
        Dim AdoFld As Field = Nothing
        ' Declared before the Try so the Return after End Try can reach it on both the success
        ' path and the failure path. Only the statement that follows the LinkRsToDB call adds to
        ' it.
        Dim ReturnList As New List(Of Long)

        ' If the service call throws, fullFile stays Nothing and the catch runs before any field
        ' is touched.
        Dim fullFile As FullFile = Nothing
        ' The Try spans the whole export: the service call, the schema, the row fill, Update and
        ' LinkRsToDB. A failure at any of these steps skips every later step, so a half-filled row
        ' is never committed or handed on.
        Try
            ' The client is disposed as soon as this call returns, and everything below reads only
            ' the returned fullFile.
            Using client As New ccLink.TelteNexClient
                ' args(0) and fileNo are not parameters of this method, so whatever they hold when
                ' the export starts decides which file is fetched. If args has no first element,
                ' this indexing throws and the catch ends the export before any field is declared.
                fullFile = client.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using

            ' The declared sizes cap the values assigned in the loop. GFNo takes at most 15
            ' characters, time fields 5 or 8, and option flags 1.
            rs.Fields.Append("GFNo", DataTypeEnum.adVarChar, 15, FieldAttributeEnum.adFldUnknownUpdatable)
            ' An adDBTimeStamp with precision 23 and scale 3 matches the SQL Server datetime
            ' shape: "yyyy-MM-dd HH:mm:ss.fff" is 23 characters with 3 fractional digits. The same
            ' three lines repeat for every date field below.
            rs.Fields.Append("CmtEdate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Fields looks up the just-appended field by name so that its scale and precision can
            ' be set. ADO accepts these settings only while the recordset is still closed, which
            ' is why they come directly after each Append and before the Open call.
            AdoFld = rs.Fields("CmtEdate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            ' Holds the commitment time as "H:MM" or "HH:MM", which is four or five characters, or
            ' the "00:00" fallback. Each of these fits within the declared size of 5.
            rs.Fields.Append("CmtETime", DataTypeEnum.adVarChar, 5, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' No value is ever written to this field. Every pmam and PMAM field in the schema has
            ' a Case with no body, so the loop leaves all of them unassigned.
            rs.Fields.Append("CmtEpmam", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' BinderDate, BinderTime and Binderpmam form a date-and-time group laid out like the
            ' commitment fields, with the same timestamp shape and widths. All three of their
            ' Cases are empty, so the loop writes none of them.
            rs.Fields.Append("BinderDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("BinderDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("BinderTime", DataTypeEnum.adVarChar, 5, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("Binderpmam", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Long text is stored as bytes in adLongVarBinary fields. The loop converts strings
            ' with Encoding.Default, the system ANSI code page, so characters outside that code
            ' page are replaced.
            rs.Fields.Append("OwnerInsured", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' A one-character flag that the loop sets to "Y" or "N". It is set on every run that
            ' reaches its Case, because both branches assign a value.
            rs.Fields.Append("OwnerOption", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Filled from LENDINSURE, which is a different source from MortBorrower two fields
            ' below. MortBorrower reuses BNAMES, the same source as OwnerInsured.
            rs.Fields.Append("MortInsured", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortIoption", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortBorrower", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortBoption", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' BinderInsured, BinderIoption, BinderBorrower and BinderBOption all have empty Cases,
            ' so none of these four fields receives a value from the loop.
            rs.Fields.Append("BinderInsured", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("BinderIoption", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("BinderBorrower", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("BinderBOption", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Receives the owner's ESTATETYP, or the lender's when the owner's is empty. Whichever
            ' is written must fit in the 150 characters declared here.
            rs.Fields.Append("InterestInLand", DataTypeEnum.adVarChar, 150, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("CurrentHolders", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' BinderLien and BinderNumber are declared, but their Cases are empty, so both stay
            ' unassigned in the exported row.
            rs.Fields.Append("BinderLien", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("BinderNumber", DataTypeEnum.adVarChar, 25, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Six other long fields receive the same bullet-converted parcel text. The lookup is
            ' repeated inside each Case rather than shared, so a change to how that text is found
            ' or converted must be made in all seven Cases to keep them identical.
            rs.Fields.Append("LegalDescription", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' The second commitment date-and-time group, filled from ISSUEDATE and ISSUETIME by
            ' the same rules as the EFFDATE group. Of its three fields, only CmtIssuepmam stays
            ' unset.
            rs.Fields.Append("CmtIssueDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("CmtIssueDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("CmtIssueTime", DataTypeEnum.adVarChar, 5, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("CmtIssuepmam", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' "StandybyBlank" is spelled the same way in its Case label. The two spellings must
            ' stay identical, or the field is skipped without any error.
            rs.Fields.Append("StandybyBlank", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Precision 10 is the digit count of a 32-bit adInteger.
            rs.Fields.Append("StandbyYear", DataTypeEnum.adInteger, 4, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' StandbyYear's Case has no body. Its integer shape is declared here, but the loop
            ' writes no year into it.
            AdoFld = rs.Fields("StandbyYear")
            AdoFld.Precision = 10
            ' Unlike the parcel-text fields that follow it, Subliens gets nothing from the loop.
            rs.Fields.Append("Subliens", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("SchedB", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("SchedBReq", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("Exceptions", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' PropType and CountyCode are declared, but their Cases are empty, so neither one is
            ' written.
            rs.Fields.Append("PropType", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("CountyCode", DataTypeEnum.adInteger, 4, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("CountyCode")
            AdoFld.Precision = 10
            ' OwnerPolNum and MortgPolNum are each 50 characters wide. They are filled from the
            ' POLICYNO of TiOwner and of TiLender respectively, and only when that value is not
            ' empty.
            rs.Fields.Append("OwnerPolNum", DataTypeEnum.adVarChar, 50, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortgPolNum", DataTypeEnum.adVarChar, 50, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("OwnerSchedB", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortgSchedB", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' PolicyDate, PolicyTime and Policypmam are never assigned. The loop writes policy
            ' issue dates only into the OwnerPolicy and MortgagePolicy groups further down.
            rs.Fields.Append("PolicyDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("PolicyDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            ' The policy time fields are 8 characters wide, unlike the 5-character commitment
            ' times, so an "00:00:00" value fits them.
            rs.Fields.Append("PolicyTime", DataTypeEnum.adVarChar, 8, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("Policypmam", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Gets the same TITLEVEST bytes as CurrentHolders, so both fields always carry
            ' identical content whenever TITLEVEST is not empty.
            rs.Fields.Append("TitleVested", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' DonePolicy and ReportDate have empty Cases and stay unassigned.
            rs.Fields.Append("DonePolicy", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("ReportDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("ReportDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            ' Precision 3 covers the 0 to 255 range of adUnsignedTinyInt. The StrikeO, StrikeM and
            ' StrikeM_2 fields all share this setup, and their Cases below assign nothing.
            rs.Fields.Append("StrikeO1", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO1")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO3", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO3")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO4", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO4")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO5", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO5")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO6", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO6")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO7", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO7")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO8", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO8")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeO9", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeO9")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM1", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM1")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM3", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM3")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM4", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM4")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM5", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM5")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM6", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM6")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM7", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM7")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM8", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM8")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM9", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM9")
            AdoFld.Precision = 3
            ' InsuredMortgage, InsuredMortg and InsuredMortg2 all have empty Cases, so none of
            ' these three long fields is written.
            rs.Fields.Append("InsuredMortgage", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' This field is filled from the form's _textControl rather than directly from
            ' fullFile. That control must therefore exist and accept Load and Save calls whenever
            ' this export runs.
            rs.Fields.Append("NotesToCloser", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' MoreInterestInLand and BinderReportDate are declared, but the loop assigns nothing
            ' to them.
            rs.Fields.Append("MoreInterestInLand", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("BinderReportDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("BinderReportDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("MortgSchedBII", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' Both instrument-number fields are 20 characters wide. Each is written only when the
            ' INSTRNAME of its own party, owner or lender, is not empty.
            rs.Fields.Append("OwnerInstrNum", DataTypeEnum.adVarChar, 20, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortgInstrNum", DataTypeEnum.adVarChar, 20, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' CmtSchedBNo2 and No2ndLienOn1st have empty Cases.
            rs.Fields.Append("CmtSchedBNo2", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("No2ndLienOn1st", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("CmtNumber", DataTypeEnum.adVarChar, 50, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' From MortInsured2 through StrikeM9_2, every field is declared with an empty Case, so
            ' the loop writes none of them.
            rs.Fields.Append("MortInsured2", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortgSchedB2", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("InsuredMortg2", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortIOption2", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortPolNum2", DataTypeEnum.adVarChar, 50, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("StrikeM1_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM1_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM2_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM2_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM3_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM3_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM4_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM4_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM5_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM5_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM6_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM6_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM7_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM7_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM8_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM8_2")
            AdoFld.Precision = 3
            rs.Fields.Append("StrikeM9_2", DataTypeEnum.adUnsignedTinyInt, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("StrikeM9_2")
            AdoFld.Precision = 3
            ' This is the only field from MortInsured2 down to here that the loop fills.
            rs.Fields.Append("MortgInstrNum_2", DataTypeEnum.adVarChar, 20, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Signatory and User1 to User3 are declared, but their Cases leave them unassigned.
            rs.Fields.Append("Signatory", DataTypeEnum.adVarChar, 15, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("User1", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("User2", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("User3", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            ' The ten fields from BinderB13Strike to IncludeTaxLang all have empty Cases.
            rs.Fields.Append("BinderB13Strike", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("BinderB13TaxLang", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("BinderStrike1A", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("ExaminerDone", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("ExaminerLegal", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("ExaminerRestCov", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("ExaminerSchedB", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("ExaminerSchedC", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("ExaminerSubLiens", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("IncludeTaxLang", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' InsuredMortg, MortgPolB4Strike and MortgPolB4Strike2nd are declared without any
            ' value being assigned in the loop.
            rs.Fields.Append("InsuredMortg", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("MortgPolB4Strike", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortgPolB4Strike2nd", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' Of the fields from here through Strike2Owner, this is the only one that receives a
            ' value. SchedC and SchedCBinder do not get the parcel text that SchedB gets.
            rs.Fields.Append("MortgStandbyClause", DataTypeEnum.adVarChar, 150, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("OwnerSchedBSim", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("RestrictiveCovenants", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("SchedC", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("SchedCBinder", DataTypeEnum.adLongVarBinary, Integer.MaxValue, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull Or FieldAttributeEnum.adFldLong)
            rs.Fields.Append("Strike2Mortg", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("Strike2Owner", DataTypeEnum.adVarChar, 1, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' The OwnerPolicy and MortgagePolicy groups are filled by the loop with the same
            ' date-and-time rules as the commitment dates. Their PMAM fields are not filled.
            rs.Fields.Append("OwnerPolicyDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("OwnerPolicyDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("OwnerPolicyTime", DataTypeEnum.adVarChar, 8, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("OwnerPolicyPMAM", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortgagePolicyDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("MortgagePolicyDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("MortgagePolicyTime", DataTypeEnum.adVarChar, 8, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("MortgagePolicyPMAM", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            ' The Mortgage2Policy group closes the schema. All three of its Cases are empty, so
            ' the group stays unassigned on every run.
            rs.Fields.Append("Mortgage2PolicyDate", DataTypeEnum.adDBTimeStamp, 16, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldFixed Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            AdoFld = rs.Fields("Mortgage2PolicyDate")
            AdoFld.NumericScale = 3
            AdoFld.Precision = 23
            rs.Fields.Append("Mortgage2PolicyTime", DataTypeEnum.adVarChar, 8, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)
            rs.Fields.Append("Mortgage2PolicyPMAM", DataTypeEnum.adVarChar, 2, FieldAttributeEnum.adFldUnknownUpdatable Or FieldAttributeEnum.adFldIsNullable Or FieldAttributeEnum.adFldMayBeNull)

            ' A client-side cursor lets the recordset live in memory with no connection. Open with
            ' no source then builds an empty recordset from the fields appended above, so every
            ' Append must come before this point.
            rs.CursorLocation = CursorLocationEnum.adUseClient
            rs.Open(, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' The export always holds exactly this one row.
            rs.AddNew()

            ' Every appended field passes through this Select and is matched by its exact name. A
            ' field with no Case, or with a Case that has no body, keeps the value AddNew gave it,
            ' so listing a name here without code changes nothing. To rename a field, change its
            ' Append call and its Case label together.
            For Each AdoFld In rs.Fields
                ' Fields are visited in the order they were appended, so the order of the Case
                ' labels has no effect. Every Value assignment goes to the pending row that AddNew
                ' created, and that row only becomes part of the recordset at Update.
                Select Case AdoFld.Name

                    ' GFNo is the first field the loop reaches. If the service returned Nothing,
                    ' or CCMaster is Nothing, the export fails here before any other value is set.
                    ' FILENO is written with no empty check, unlike most text fields.
                    Case "GFNo"
                        ' FILENO fills the 15-character GFNo field.
                        AdoFld.Value = fullFile.CCMaster.FILENO

                    ' A "yyyy-MM-dd" string is never empty, so in practice the condition below
                    ' holds whenever EFFDATE has a value. A Nothing EFFDATE leaves the field
                    ' unset.
                    Case "CmtEdate"
                        ' Writes the date and time as one string, with the time parsed by the
                        ' character length of EFFTIME. Five characters such as "93000" give
                        ' "9:30", and six such as "143000" give "14:30"; seconds are dropped. Any
                        ' other length, shorter ones included, gives midnight as "00:00:00".
                        If fullFile.TiCommit.EFFDATE IsNot Nothing AndAlso fullFile.TiCommit.EFFDATE.Value.ToString("yyyy-MM-dd") <> String.Empty Then

                            ' A Nothing EFFTIME becomes an empty string of length 0, which falls
                            ' to Case Else. The date is therefore still written, with midnight,
                            ' rather than skipped.
                            Dim TimeString As String = If(fullFile.TiCommit.EFFTIME IsNot Nothing, fullFile.TiCommit.EFFTIME.Value.ToString, String.Empty)

                            Select Case TimeString.Length
                                Case 5
                                    ' Here the first character is the hour and the next two are
                                    ' the minutes. For "80500", Substring(0, 1) gives "8" and
                                    ' Substring(1, 2) gives "05", so the time part is "8:05". The
                                    ' last two characters are never read.
                                    AdoFld.Value = fullFile.TiCommit.EFFDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    ' For "101500", Substring(0, 2) gives "10" and Substring(2, 2)
                                    ' gives "15", so the time part is "10:15".
                                    AdoFld.Value = fullFile.TiCommit.EFFDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    ' Four-character times such as "1500" also end up here. Their
                                    ' digits are discarded and " 00:00:00" follows the date
                                    ' instead.
                                    AdoFld.Value = fullFile.TiCommit.EFFDATE.Value.ToString("yyyy-MM-dd") & " " & "00:00:00"
                            End Select
                        End If

                    ' Unlike CmtEdate, a Nothing EFFTIME leaves this field unassigned, even though
                    ' the date field in the same group still gets a midnight time.
                    Case "CmtETime"
                        ' Same length rule as CmtEdate, but the fallback is "00:00" so it fits the
                        ' 5-character field.
                        If fullFile.TiCommit.EFFTIME IsNot Nothing Then
                            ' EFFTIME has already been tested for Nothing, so .Value is read
                            ' directly without the empty-string fallback used for CmtEdate.
                            Dim TimeString As String = fullFile.TiCommit.EFFTIME.Value.ToString
                            Select Case TimeString.Length
                                Case 5
                                    ' The same slicing as in CmtEdate, but without the date
                                    ' prefix: "80500" gives "8:05", which is four characters.
                                    AdoFld.Value = TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    ' "101500" gives "10:15", which exactly fills the 5-character
                                    ' field.
                                    AdoFld.Value = TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = "00:00"

                            End Select
                        End If


                    Case "CmtEpmam"

                    Case "BinderDate"

                    Case "BinderTime"

                    Case "Binderpmam"

                    Case "OwnerInsured"
                        ' In Visual Basic a Nothing string compares equal to String.Empty, so both
                        ' a null and an empty name leave the field unset.
                        If fullFile.CCMaster.BNAMES <> String.Empty Then
                            ' The whole byte array is assigned through Value, which writes the
                            ' long binary field in one step.
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(fullFile.CCMaster.BNAMES)
                            AdoFld.Value = textBytes
                        End If

                    ' TiOwner must not be Nothing when this Case runs. Reading STATUS on a Nothing
                    ' TiOwner throws, and the catch then abandons the whole export.
                    Case "OwnerOption"
                        ' Any STATUS other than "F", including Nothing, yields "Y".
                        If fullFile.TiOwner.STATUS = "F" Then
                            AdoFld.Value = "N"
                        Else
                            AdoFld.Value = "Y"
                        End If

                    Case "MortInsured"
                        ' LENDINSURE follows the same rule as OwnerInsured: a null value and an
                        ' empty value both leave the field unset.
                        If fullFile.CCMaster.LENDINSURE <> String.Empty Then
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(fullFile.CCMaster.LENDINSURE)
                            AdoFld.Value = textBytes
                        End If

                    Case "MortIoption"
                        ' Same rule as OwnerOption, applied to the lender status.
                        If fullFile.TiLender.STATUS = "F" Then
                            AdoFld.Value = "N"
                        Else
                            AdoFld.Value = "Y"
                        End If

                    Case "MortBorrower"
                        ' The borrower names reuse BNAMES, the same source as OwnerInsured.
                        If fullFile.CCMaster.BNAMES <> String.Empty Then
                            ' This byte array is built separately from the one for OwnerInsured.
                            ' The two fields get equal bytes because both encode BNAMES with the
                            ' same encoding.
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(fullFile.CCMaster.BNAMES)
                            AdoFld.Value = textBytes
                        End If

                    ' MortBoption and the four binder Cases after it end the Select without
                    ' assigning anything.
                    Case "MortBoption"

                    Case "BinderInsured"

                    Case "BinderIoption"

                    Case "BinderBorrower"

                    Case "BinderBOption"

                    Case "InterestInLand"
                        ' The owner estate type wins when present. Otherwise the lender's value is
                        ' written, whatever it holds.
                        If fullFile.TiOwner.ESTATETYP <> String.Empty Then
                            ' ESTATETYP is written as plain text into a varchar field, not
                            ' converted to bytes like the long fields.
                            AdoFld.Value = fullFile.TiOwner.ESTATETYP
                        Else
                            AdoFld.Value = fullFile.TiLender.ESTATETYP
                        End If

                    Case "CurrentHolders"
                        ' TITLEVEST feeds both this field and TitleVested.
                        If fullFile.CCMaster.TITLEVEST <> String.Empty Then
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(fullFile.CCMaster.TITLEVEST)
                            AdoFld.Value = textBytes
                        End If

                    Case "BinderLien"

                    Case "BinderNumber"

                    Case "LegalDescription"
                        ' Only the first property is used, so Property must have at least one
                        ' entry. If it is empty, this index fails and the catch ends the whole
                        ' export. The first parcel whose PROPID is the property's PROPIDENT
                        ' supplies the text, and no match leaves the field unset.
                        Dim Prop = fullFile.Property(0)
                        ' The Select is an identity projection, so FirstOrDefault returns the
                        ' first matching parcel in Parcel's own order, or Nothing when none
                        ' matches. A Nothing Parcel collection would throw here instead.
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            ' The same converted parcel text also fills SchedB, SchedBReq,
                            ' Exceptions, OwnerSchedB, MortgSchedB and MortgSchedBII.
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    Case "CmtIssueDate"
                        ' Same date and time rule as CmtEdate, using ISSUEDATE and ISSUETIME of
                        ' the commitment.
                        If fullFile.TiCommit.ISSUEDATE IsNot Nothing AndAlso fullFile.TiCommit.ISSUEDATE.Value.ToString("yyyy-MM-dd") <> String.Empty Then

                            ' As in CmtEdate, a Nothing ISSUETIME still produces the issue date
                            ' with a midnight time. CmtIssueTime below is left unset in that case.
                            Dim TimeString As String = If(fullFile.TiCommit.ISSUETIME IsNot Nothing, fullFile.TiCommit.ISSUETIME.Value.ToString, String.Empty)

                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = fullFile.TiCommit.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    ' An ISSUETIME of "101500" puts "10:15" after the formatted
                                    ' ISSUEDATE and a space.
                                    AdoFld.Value = fullFile.TiCommit.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = fullFile.TiCommit.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & "00:00:00"
                            End Select
                        End If

                    Case "CmtIssueTime"
                        ' Same as CmtETime, with the 5-character "00:00" fallback.
                        If fullFile.TiCommit.ISSUETIME IsNot Nothing Then
                            Dim TimeString As String = fullFile.TiCommit.ISSUETIME.Value.ToString
                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    AdoFld.Value = TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = "00:00"

                            End Select
                        End If

                    ' CmtIssuepmam, StandybyBlank, StandbyYear and Subliens all end the Select
                    ' with no assignment.
                    Case "CmtIssuepmam"

                    Case "StandybyBlank"

                    Case "StandbyYear"

                    Case "Subliens"

                    Case "SchedB"
                        ' Same first-property parcel lookup as LegalDescription, with the same
                        ' need for at least one property.
                        Dim Prop = fullFile.Property(0)
                        ' Prop and Parcel are declared again in each Case. A Visual Basic Case
                        ' block is its own scope, so these names do not clash with those in
                        ' LegalDescription, and no result is carried over between Cases.
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    Case "SchedBReq"
                        ' Same parcel lookup and text as LegalDescription.
                        Dim Prop = fullFile.Property(0)
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    Case "Exceptions"
                        ' Same parcel lookup and text as LegalDescription.
                        Dim Prop = fullFile.Property(0)
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    ' PropType and CountyCode end the Select without assigning.
                    Case "PropType"

                    Case "CountyCode"


                    Case "OwnerPolNum"
                        ' Only a non-empty policy number is written, and the field holds 50
                        ' characters.
                        If fullFile.TiOwner.POLICYNO <> String.Empty Then
                            AdoFld.Value = fullFile.TiOwner.POLICYNO
                        End If

                    ' The lender counterpart of OwnerPolNum. Both a null and an empty POLICYNO
                    ' leave the field unset.
                    Case "MortgPolNum"
                        If fullFile.TiLender.POLICYNO <> String.Empty Then
                            AdoFld.Value = fullFile.TiLender.POLICYNO
                        End If

                    Case "OwnerSchedB"
                        ' Same parcel lookup and text as LegalDescription.
                        Dim Prop = fullFile.Property(0)
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    Case "MortgSchedB"
                        ' Same parcel lookup and text as LegalDescription.
                        Dim Prop = fullFile.Property(0)
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    ' This group is left unset. Policy dates reach the exported row only through
                    ' OwnerPolicyDate and MortgagePolicyDate.
                    Case "PolicyDate"

                    Case "PolicyTime"

                    Case "Policypmam"

                    ' Same TITLEVEST source and encoding as CurrentHolders.
                    Case "TitleVested"
                        If fullFile.CCMaster.TITLEVEST <> String.Empty Then
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(fullFile.CCMaster.TITLEVEST)
                            AdoFld.Value = textBytes
                        End If

                    ' DonePolicy and ReportDate end the Select with nothing assigned.
                    Case "DonePolicy"

                    Case "ReportDate"

                    ' Visual Basic Case labels never fall through. Each empty label below ends the
                    ' Select on its own when it matches, rather than running the code of a later
                    ' label.
                    Case "StrikeO1"
                    Case "StrikeO2"
                    Case "StrikeO3"
                    Case "StrikeO4"
                    Case "StrikeO5"
                    Case "StrikeO6"
                    Case "StrikeO7"
                    Case "StrikeO8"
                    Case "StrikeO9"

                    Case "StrikeM1"
                    Case "StrikeM2"
                    Case "StrikeM3"
                    Case "StrikeM4"
                    Case "StrikeM5"
                    Case "StrikeM6"
                    Case "StrikeM7"
                    Case "StrikeM8"
                    Case "StrikeM9"

                    ' InsuredMortgage ends the Select without a value.
                    Case "InsuredMortgage"


                    Case "NotesToCloser"
                        ' Only notes of type "NOTE" are merged, in the order FileNote lists them.
                        Dim FileNotes = fullFile.FileNote.Where(Function(n) n.NOTETYPE = "NOTE").Select(Function(n) n).ToArray
                        ' _textControl belongs to the form and is reused on every export. With no
                        ' matching notes nothing is loaded, so without this clear the field would
                        ' get whatever the control held before.
                        _textControl.Clear()
                        _textControl.Text = String.Empty
                        Dim ctr As Integer = 0

                        ' FileNotes was taken with ToArray, so this loop walks a fixed array in
                        ' FileNote's order. ctr tells the first pass from the later ones.
                        For Each Note In FileNotes
                            ctr += 1
                            ' ctr equals 1 only on the first pass, so only the first note goes
                            ' through the control's own Load and replaces its content. With no
                            ' notes, this body never runs and the control keeps the empty state
                            ' set above.
                            If ctr = 1 Then
                                ' First note is loaded
                                _textControl.Load(Note.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                            Else
                                ' The rest are appended ...
                                _textControl.Selection.Start = _textControl.Text.Length
                                ' Setting Selection.Start to the text length first puts the caret
                                ' at the end. The loaded note is then inserted after the earlier
                                ' ones rather than at the former caret position.
                                _textControl.Selection.Load(Note.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                            End If

                        Next

                        ' _encodedRTF receives the saved document from Save through its first
                        ' argument, so its empty starting value is replaced by the control's RTF.
                        Dim _encodedRTF As String = String.Empty
                        ' The control is saved even when there are no notes. This field therefore
                        ' always gets an RTF document, possibly an empty one, and is never left
                        ' Null.
                        _textControl.Save(_encodedRTF, TXTextControl.StringStreamType.RichTextFormat)

                        ' The RTF is stored as bytes using the same ANSI encoding as the other
                        ' long text fields.
                        Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(_encodedRTF)
                        ' This field is set without any empty check, unlike the other long fields.
                        AdoFld.Value = textBytes


                    ' MoreInterestInLand and BinderReportDate end the Select without assigning.
                    Case "MoreInterestInLand"

                    Case "BinderReportDate"


                    Case "MortgSchedBII"
                        ' Same parcel lookup and text as LegalDescription.
                        Dim Prop = fullFile.Property(0)
                        Dim Parcel = fullFile.Parcel.Where(Function(p) p.PROPID = Prop.PROPIDENT).Select(Function(p) p).FirstOrDefault
                        If Parcel IsNot Nothing Then
                            Dim convertedText As String = ConvertToBullets(Parcel.TEXT)
                            Dim textBytes As Byte() = System.Text.Encoding.Default.GetBytes(convertedText)
                            AdoFld.Value = textBytes
                        End If

                    Case "OwnerInstrNum"
                        ' INSTRNAME goes into a field declared 20 characters wide.
                        If fullFile.TiOwner.INSTRNAME <> String.Empty Then
                            AdoFld.Value = fullFile.TiOwner.INSTRNAME
                        End If

                    ' The lender counterpart of OwnerInstrNum. Its value must also fit in 20
                    ' characters.
                    Case "MortgInstrNum"
                        If fullFile.TiLender.INSTRNAME <> String.Empty Then
                            AdoFld.Value = fullFile.TiLender.INSTRNAME
                        End If

                    ' CmtSchedBNo2 and No2ndLienOn1st leave their fields unset.
                    Case "CmtSchedBNo2"
                    Case "No2ndLienOn1st"

                    Case "CmtNumber"
                        ' COMMITNO is written only when non-empty, into a 50-character field.
                        If fullFile.TiCommit.COMMITNO <> String.Empty Then
                            AdoFld.Value = fullFile.TiCommit.COMMITNO
                        End If

                    ' Every Case from MortInsured2 to StrikeM9_2 is empty, so these fields stay
                    ' unassigned.
                    Case "MortInsured2"
                    Case "MortgSchedB2"
                    Case "InsuredMortg2"
                    Case "MortIOption2"
                    Case "MortPolNum2"

                    Case "StrikeM1_2"
                    Case "StrikeM2_2"
                    Case "StrikeM3_2"
                    Case "StrikeM4_2"
                    Case "StrikeM5_2"
                    Case "StrikeM6_2"
                    Case "StrikeM7_2"
                    Case "StrikeM8_2"
                    Case "StrikeM9_2"

                    Case "MortgInstrNum_2"
                        ' This field reads INSTRNAME3 of TiLender, not the INSTRNAME used for
                        ' MortgInstrNum.
                        If fullFile.TiLender.INSTRNAME3 <> String.Empty Then
                            AdoFld.Value = fullFile.TiLender.INSTRNAME3
                        End If
                    ' Signatory, User1, User2 and User3 leave their fields unset.
                    Case "Signatory"

                    Case "User1"

                    Case "User2"
                    Case "User3"

                    ' Ten empty Cases in a row, from BinderB13Strike to IncludeTaxLang.
                    Case "BinderB13Strike"
                    Case "BinderB13TaxLang"
                    Case "BinderStrike1A"
                    Case "ExaminerDone"
                    Case "ExaminerLegal"
                    Case "ExaminerRestCov"
                    Case "ExaminerSchedB"
                    Case "ExaminerSchedC"
                    Case "ExaminerSubLiens"
                    Case "IncludeTaxLang"

                    ' InsuredMortg, MortgPolB4Strike and MortgPolB4Strike2nd end the Select
                    ' without assigning.
                    Case "InsuredMortg"

                    Case "MortgPolB4Strike"
                    Case "MortgPolB4Strike2nd"

                    Case "MortgStandbyClause"
                        ' LENDATTACH goes into the 150-character MortgStandbyClause field.
                        If fullFile.CCMaster.LENDATTACH <> String.Empty Then
                            ' LENDATTACH is written as plain text, because this field is adVarChar
                            ' rather than a long binary field.
                            AdoFld.Value = fullFile.CCMaster.LENDATTACH
                        End If

                    ' OwnerSchedBSim through Strike2Owner are empty Cases. SchedC and SchedCBinder
                    ' therefore stay unset, while SchedB gets the parcel text.
                    Case "OwnerSchedBSim"
                    Case "RestrictiveCovenants"
                    Case "SchedC"
                    Case "SchedCBinder"
                    Case "Strike2Mortg"
                    Case "Strike2Owner"

                    Case "OwnerPolicyDate"
                        ' Same date and time rule as CmtEdate, using the owner policy's ISSUEDATE
                        ' and ISSUETIME.
                        If fullFile.TiOwner.ISSUEDATE IsNot Nothing AndAlso fullFile.TiOwner.ISSUEDATE.Value.ToString("yyyy-MM-dd") <> String.Empty Then

                            ' As with CmtEdate, a Nothing ISSUETIME still writes the owner policy
                            ' date with a midnight time.
                            Dim TimeString As String = If(fullFile.TiOwner.ISSUETIME IsNot Nothing, fullFile.TiOwner.ISSUETIME.Value.ToString, String.Empty)

                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = fullFile.TiOwner.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    AdoFld.Value = fullFile.TiOwner.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = fullFile.TiOwner.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & "00:00:00"
                            End Select
                        End If

                    Case "OwnerPolicyTime"
                        ' Unlike CmtETime, the fallback here is "00:00:00", which fits this
                        ' 8-character field.
                        If fullFile.TiOwner.ISSUETIME IsNot Nothing Then

                            Dim TimeString As String = fullFile.TiOwner.ISSUETIME.Value.ToString

                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    AdoFld.Value = TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = "00:00:00"
                            End Select
                        End If

                    ' OwnerPolicyPMAM leaves its field unassigned.
                    Case "OwnerPolicyPMAM"


                    Case "MortgagePolicyDate"
                        ' Same date and time rule as CmtEdate, using the lender policy's ISSUEDATE
                        ' and ISSUETIME.
                        If fullFile.TiLender.ISSUEDATE IsNot Nothing AndAlso fullFile.TiLender.ISSUEDATE.Value.ToString("yyyy-MM-dd") <> String.Empty Then

                            Dim TimeString As String = If(fullFile.TiLender.ISSUETIME IsNot Nothing, fullFile.TiLender.ISSUETIME.Value.ToString, String.Empty)

                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = fullFile.TiLender.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    AdoFld.Value = fullFile.TiLender.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = fullFile.TiLender.ISSUEDATE.Value.ToString("yyyy-MM-dd") & " " & "00:00:00"
                            End Select
                        End If

                    Case "MortgagePolicyTime"
                        ' Same as OwnerPolicyTime, for the lender policy, with the 8-character
                        ' "00:00:00" fallback.
                        If fullFile.TiLender.ISSUETIME IsNot Nothing Then
                            Dim TimeString As String = fullFile.TiLender.ISSUETIME.Value.ToString
                            Select Case TimeString.Length
                                Case 5
                                    AdoFld.Value = TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2)
                                Case 6
                                    AdoFld.Value = TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                                Case Else
                                    AdoFld.Value = "00:00:00"
                            End Select
                        End If

                    ' MortgagePolicyPMAM and the whole Mortgage2Policy group end the Select with
                    ' no assignment. They are the last fields the loop visits.
                    Case "MortgagePolicyPMAM"


                    Case "Mortgage2PolicyDate"
                    Case "Mortgage2PolicyTime"
                    Case "Mortgage2PolicyPMAM"


                End Select
            Next

            ' Update commits the values set in the loop to the new row. Pass the recordset to
            ' LinkRsToDB only after this call.
            rs.Update()
            ' The XML path is the user's temp directory plus the cleaned file number plus ".xml".
            ' Exporting the same file number again reuses the same path. The Long returned here is
            ' the only value this method passes back.
            Dim TableName As Long = LinkRsToDB(System.IO.Path.GetTempPath() & welteTix.HelperFunctions.ValidFileName(fileNo) & ".xml", rs, "ccTPACompleteClosing", "dbo", "cmtpol")
            ' Reached only when LinkRsToDB returns normally. Whatever Long it returns is added
            ' without any check on its value.
            ReturnList.Add(TableName)
        Catch ex As Exception
            ' Any exception ends the export here, whether it comes from the service call, a
            ' missing collection entry or a field assignment. The user sees the message and the
            ' caller gets an empty list, so callers must check Count before reading the first
            ' item.
            MsgBox("Error generating Ramquest XML " & Environment.NewLine & ex.Message)
        End Try


        ' The list holds one id after a success and none after a failure.
        Return ReturnList
    End Function

#End Region

End Class
