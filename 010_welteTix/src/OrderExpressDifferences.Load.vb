' Compares an incoming order, or an update record, with the file's stored master, property, buyer
' and seller data, and lists each mismatch as a row the user can tick. The Load handler reads the
' stored records through the DAL classes, builds DataDifferences rows holding a Code, the new and
' current text and a Description, and binds them to the grid sorted by Description. It also
' gathers the incoming buyers, sellers, corporation records, existing mortgages, required items
' and notes into form-level lists, which the accept handler in the other partial file later writes
' back. That handler parses each row's Code to decide which field to set, so both methods must
' keep the same code naming. The load also leaves entCCMaster and curProp holding the records the
' accept handler saves.
Imports System.ComponentModel
Imports System.IO
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressDifferences
    Inherits RadForm

    ''' <summary>
    ''' Builds the rows of the accept-changes grid by comparing the incoming data with the file on
    ''' record. It also sets the starting state of the notes, required-items and existing-mortgage
    ''' checkboxes. When myResponse is set it always wins over UpdateDifferences. When both are
    ''' Nothing, nothing is compared, the grid only has its columns resized, and the checkboxes keep
    ''' their designer state. Results are appended to differences, Notes, buyers, sellers,
    ''' buyersCorp, sellersCorp, ExistMtgs and CritItems without clearing them first, so a second
    ''' load on the same instance would add the same entries again. Two rules hold almost everywhere
    ''' below, with the exceptions marked where they occur. An incoming value that is blank produces
    ''' no difference, so a row can change or fill a field but not clear it. Text is compared with
    ''' OrdinalIgnoreCase, so a change in letter case alone is never listed.
    ''' </summary>
    Private Sub OrderExpressDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' tmp holds the stored date and tmp1 the incoming one, both as "MM/dd/yyyy" text. They are
        ' reused by every date block below.
        Dim tmp As String = String.Empty
        ' One variable is reused for every row, but each match assigns it a fresh DataDifferences
        ' before any field is set. Every entry added to differences is therefore its own object,
        ' and later assignments never change a row that was already added.
        Dim newDifference As DataDifferences = Nothing

        ' tmp1 is the partner of tmp, and only the date blocks write it. Each of those blocks
        ' clears both holders before use, so no block depends on what an earlier block left
        ' behind.
        Dim tmp1 As String = String.Empty

        ' Refresh paints the new caption before the wait cursor and the database reads below keep
        ' the UI thread busy.
        Me.Text = "Services Gateway - Order Express Accept Changes - " + fileNo.Trim
        ' fileNo is trimmed only for the caption. Every DAL call below receives fileNo exactly as
        ' the form holds it.
        Refresh()
        ' End Using disposes the WaitCursor also when the Catch below has handled an exception.
        Using New WaitCursor
            ' Entries already added to Notes, CritItems, ExistMtgs, buyers and sellers stay in
            ' those lists when a later step throws. The accept handler reads Notes, CritItems and
            ' ExistMtgs directly rather than through the grid, so those lists still count even
            ' when the grid shows no rows.
            Try

                ' myResponse is checked first, so when both sources are set, UpdateDifferences is
                ' ignored.
                If Not myResponse Is Nothing Then ' This is Service Gateway Order
                    ' curProp1 collects the incoming property fields. It is compared with property
                    ' 1 of the file only after the parties and searcher blocks.
                    Dim propDAL1 As New PropertyDAL(dataPath, dbEngine)
                    ' curProp1 starts as a freshly initialized PROPERTY record. Any non-blank text
                    ' that Initialize_Field_Values puts in the seven property fields is compared
                    ' with property 1 at the end exactly as if it had been sent, so those defaults
                    ' decide what a missing propertyAddress produces.
                    Dim curProp1 As [PROPERTY] = propDAL1.Initialize_Field_Values

                    ' VB's = and <> treat Nothing the same as String.Empty, so this guard and
                    ' every other "<> String.Empty" guard also skip a Nothing value. The stored
                    ' side is different. Calling .Equals on an entCCMaster string field that is
                    ' Nothing throws NullReferenceException, and the Catch then ends the whole
                    ' load. Those fields must therefore hold text, even if empty, when they are
                    ' compared.
                    If myResponse.orderTypeDescription <> String.Empty Then
                        If Not entCCMaster.AGNTCODE.Equals(myResponse.orderTypeDescription, StringComparison.OrdinalIgnoreCase) Then
                            ' Every row follows the same five-field pattern: Code, Name, NewValue,
                            ' CurrentValue and Description.
                            newDifference = New DataDifferences
                            ' The Code doubles as the accept handler's target. A code that is
                            ' neither a buyer/seller field nor one of the seven property codes
                            ' goes to SetMasterField, which finds the CCMASTER property of exactly
                            ' that name by reflection. AGNTCODE must therefore stay spelled as
                            ' that property is named.
                            newDifference.Code = "AGNTCODE"
                            ' Name repeats Code for every row built here. The accept handler reads
                            ' only the checkbox, the Code cell and the New cell, and never reads
                            ' Name.
                            newDifference.Name = "AGNTCODE"
                            ' For master rows, the accept handler calls ToString on the grid's New
                            ' cell and passes that text to SetMasterField. The text set here is
                            ' therefore what gets stored when the row is ticked.
                            newDifference.NewValue = myResponse.orderTypeDescription
                            ' CurrentValue is for display only. The accept handler does not read
                            ' it back.
                            newDifference.CurrentValue = entCCMaster.AGNTCODE
                            ' Description is both the label the user reads and the sort key used
                            ' at binding time. LINQ's OrderBy is stable, so rows that share a
                            ' Description keep the order in which they were added.
                            newDifference.Description = "Order Type"
                            ' Rows are kept in the order found; the order on screen comes only
                            ' from the sort by Description at the end.
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The title-vested check, the copy of the property fields and the whole
                    ' customer block are all nested under propertyAddress. When it is Nothing,
                    ' none of them happens, and curProp1 keeps its initialized values.
                    If Not myResponse.propertyAddress Is Nothing Then
                        ' A blank or Nothing ownerName leaves TITLEVEST out of the comparison
                        ' entirely, so the stored title-vested text can be replaced by this row
                        ' but never emptied.
                        If myResponse.propertyAddress.ownerName <> String.Empty Then
                            ' The incoming owner name is compared with TITLEVEST. The owner name
                            ' in additionalInfo is handled separately, as a note.
                            If Not entCCMaster.TITLEVEST.Equals(myResponse.propertyAddress.ownerName, StringComparison.OrdinalIgnoreCase) Then
                                ' This row reaches the accept handler as a master code. It goes
                                ' through SetMasterField, whose string branch stores the incoming
                                ' owner name exactly as sent, including its letter case.
                                newDifference = New DataDifferences
                                ' TITLEVEST is not one of the property codes and does not start
                                ' with a buyer/seller prefix pattern, so on accept it is written
                                ' onto entCCMaster rather than onto curProp.
                                newDifference.Code = "TITLEVEST"
                                newDifference.Name = "TITLEVEST"
                                newDifference.NewValue = myResponse.propertyAddress.ownerName
                                ' The stored TITLEVEST is shown as it is, with no trimming or case
                                ' change.
                                newDifference.CurrentValue = entCCMaster.TITLEVEST
                                newDifference.Description = "Title Vested"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' The fields are copied as received, blank or not. The blank test is
                        ' applied later, at comparison time, so a blank incoming field leaves the
                        ' stored property value alone.
                        curProp1.PROPSTREET = myResponse.propertyAddress.street
                        ' The seven fields copied here match the seven codes in the accept
                        ' handler's propertyFields list, which are written onto curProp with
                        ' CallByName. A new property field needs a comparison below and an entry
                        ' in that list.
                        curProp1.PROPCITY = myResponse.propertyAddress.city
                        ' State arrives as initials and is converted with StateInitialsToName
                        ' before it is stored in curProp1, so the check against PROPSTATE uses the
                        ' form that function returns.
                        curProp1.PROPSTATE = HelperFunctions.StateInitialsToName(myResponse.propertyAddress.state)
                        ' The zip code is copied as sent, with no formatting. For example, a
                        ' stored "12345" and an incoming "12345-6789" are different text and
                        ' produce a row.
                        curProp1.PROPZIP = myResponse.propertyAddress.zipcode
                        ' SHORTLEGAL, PARCELID and PROPCOUNTY go in without any conversion. Of the
                        ' seven property fields, only PROPSTATE is converted.
                        curProp1.SHORTLEGAL = myResponse.propertyAddress.shortLegalDescription
                        curProp1.PARCELID = myResponse.propertyAddress.parcelid
                        ' A Nothing part of the incoming address stays Nothing in curProp1. VB's
                        ' <> then treats it as empty at comparison time, so it produces no row.
                        curProp1.PROPCOUNTY = myResponse.propertyAddress.county

                        ' The customer is found through the user who created the order. When
                        ' orderCreatedBy is blank or GetUserInfo returns Nothing, none of the
                        ' customer fields and not ORDEREDBY are compared.
                        If myResponse.propertyAddress.orderCreatedBy <> String.Empty Then
                            ' GetUserInfo receives the creator's name exactly as sent. The
                            ' customer values compared below come from the user record it returns,
                            ' not from the order body itself.
                            Dim uInfo As AspNetUser = HelperFunctions.GetUserInfo(myResponse.propertyAddress.orderCreatedBy)
                            ' When the lookup returns Nothing, the whole customer block is skipped
                            ' with no message and no row. This applies to CUSTNAME, the customer
                            ' address, email and phone, CUSTCONTCT and ORDEREDBY alike.
                            If uInfo IsNot Nothing Then
                                ' Each customer field is compared only when the user record has a
                                ' value for it.
                                If uInfo.AncillaryUserCompanyName <> String.Empty Then
                                    ' The company name of the ordering user is what is compared
                                    ' with CUSTNAME. The person's own name goes to CUSTCONTCT and
                                    ' ORDEREDBY further down.
                                    If Not entCCMaster.CUSTNAME.Equals(uInfo.AncillaryUserCompanyName, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTNAME"
                                        newDifference.Name = "CUSTNAME"
                                        ' On accept, SetMasterField stores this company name as
                                        ' CUSTNAME when the row is ticked.
                                        newDifference.NewValue = uInfo.AncillaryUserCompanyName
                                        newDifference.CurrentValue = entCCMaster.CUSTNAME
                                        newDifference.Description = "Customer Name"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                ' Only the single StreetAddress is compared, and only with
                                ' CUSTSTRET1. No incoming value is compared with a second customer
                                ' street line.
                                If uInfo.StreetAddress <> String.Empty Then
                                    ' Equals with OrdinalIgnoreCase ignores letter case but not
                                    ' spaces. A value that differs only by a leading or trailing
                                    ' space therefore still counts as a change, because nothing
                                    ' here trims either side.
                                    If Not entCCMaster.CUSTSTRET1.Equals(uInfo.StreetAddress, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTSTRET1"
                                        newDifference.Name = "CUSTSTRET1"
                                        newDifference.NewValue = uInfo.StreetAddress
                                        newDifference.CurrentValue = entCCMaster.CUSTSTRET1
                                        newDifference.Description = "Customer Street"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                ' City, zip and email are compared as sent, with no trimming or
                                ' normalizing beyond case.
                                If uInfo.City <> String.Empty Then
                                    ' As with every entCCMaster comparison here, CUSTCITY itself
                                    ' must not be Nothing, or .Equals throws and the Catch ends
                                    ' the load.
                                    If Not entCCMaster.CUSTCITY.Equals(uInfo.City, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTCITY"
                                        newDifference.Name = "CUSTCITY"
                                        newDifference.NewValue = uInfo.City
                                        newDifference.CurrentValue = entCCMaster.CUSTCITY
                                        newDifference.Description = "Customer City"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                If uInfo.State <> String.Empty Then
                                    ' Customer state is converted the same way as the property
                                    ' state, once for the comparison and again for the value
                                    ' shown. Both calls must return the same text for the row to
                                    ' be consistent.
                                    If Not entCCMaster.CUSTSTATE.Equals(HelperFunctions.StateInitialsToName(uInfo.State), StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTSTATE"
                                        newDifference.Name = "CUSTSTATE"
                                        ' The shown value is the converted state. On accept,
                                        ' SetMasterField therefore stores that converted form in
                                        ' CUSTSTATE, not the initials the user record holds.
                                        newDifference.NewValue = HelperFunctions.StateInitialsToName(uInfo.State)
                                        newDifference.CurrentValue = entCCMaster.CUSTSTATE
                                        newDifference.Description = "Customer State"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                ' The postal code is compared as plain text. A zip with an
                                ' extension never matches the same zip without one.
                                If uInfo.PostalCode <> String.Empty Then
                                    ' If CUSTZIP is stored Nothing, this .Equals call throws,
                                    ' exactly as for the other customer fields.
                                    If Not entCCMaster.CUSTZIP.Equals(uInfo.PostalCode, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTZIP"
                                        newDifference.Name = "CUSTZIP"
                                        newDifference.NewValue = uInfo.PostalCode
                                        newDifference.CurrentValue = entCCMaster.CUSTZIP
                                        newDifference.Description = "Customer Zip"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                If uInfo.Email <> String.Empty Then
                                    ' CUSTEMAIL is compared with the user record's Email, not with
                                    ' any email field of the parties below.
                                    If Not entCCMaster.CUSTEMAIL.Equals(uInfo.Email, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTEMAIL"
                                        newDifference.Name = "CUSTEMAIL"
                                        newDifference.NewValue = uInfo.Email
                                        newDifference.CurrentValue = entCCMaster.CUSTEMAIL
                                        newDifference.Description = "Customer Email"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                ' The incoming phone is formatted first and the blank test applies
                                ' to the formatted result. The stored CUSTPHONE1 goes through the
                                ' same formatter before the comparison. Two numbers that
                                ' PhoneNumberFormat turns into the same text therefore never count
                                ' as a change.
                                uInfo.PhoneNumber = HelperFunctions.PhoneNumberFormat(uInfo.PhoneNumber)
                                If uInfo.PhoneNumber <> String.Empty Then
                                    ' The formatted number is written back onto
                                    ' entCCMaster.CUSTPHONE1, so the record holds the formatted
                                    ' form from here on, whether or not a row is added. The same
                                    ' write-back happens below for LENDPHONE1/2, RLT1PHONE1/2,
                                    ' RLT2PHONE1/2, SRCHFAX and SRCHPHONE1/2.
                                    entCCMaster.CUSTPHONE1 = HelperFunctions.PhoneNumberFormat(entCCMaster.CUSTPHONE1)
                                    If Not entCCMaster.CUSTPHONE1.Equals(uInfo.PhoneNumber, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTPHONE1"
                                        newDifference.Name = "CUSTPHONE1"
                                        ' NewValue is the formatted incoming number, so accepting
                                        ' the row stores the number in that formatted form.
                                        newDifference.NewValue = uInfo.PhoneNumber
                                        ' CurrentValue is the stored number after the write-back
                                        ' above, not its original text. Whenever any master row is
                                        ' ticked, the accept handler saves the whole entCCMaster,
                                        ' and this formatted CUSTPHONE1 is saved with it.
                                        newDifference.CurrentValue = entCCMaster.CUSTPHONE1
                                        newDifference.Description = "Customer Phone"
                                        differences.Add(newDifference)
                                    End If
                                End If
                                ' The contact name is first and last joined by one space, then
                                ' trimmed, so a missing first or last name leaves no stray space.
                                ' The middle name is not used. When both names are blank the
                                ' result is empty and neither check below runs.
                                If (uInfo.FirsName & " " & uInfo.LastName).Trim <> String.Empty Then
                                    ' Trim also strips spaces that the names carry at their outer
                                    ' ends, while spaces inside either name are kept. For example,
                                    ' FirsName "Ann" with a Nothing LastName gives "Ann " and then
                                    ' "Ann".
                                    If Not entCCMaster.CUSTCONTCT.Equals((uInfo.FirsName & " " & uInfo.LastName).Trim, StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "CUSTCONTCT"
                                        newDifference.Name = "CUSTCONTCT"
                                        ' The same joined and trimmed text is built again for
                                        ' NewValue, so the value shown is exactly the value
                                        ' compared.
                                        newDifference.NewValue = (uInfo.FirsName & " " & uInfo.LastName).Trim
                                        newDifference.CurrentValue = entCCMaster.CUSTCONTCT
                                        newDifference.Description = "Customer Contact"
                                        differences.Add(newDifference)
                                    End If

                                    ' The same full name is checked against both CUSTCONTCT and
                                    ' ORDEREDBY, and each mismatch is listed as its own row.
                                    If Not entCCMaster.ORDEREDBY.Equals((uInfo.FirsName & " " & uInfo.LastName).Trim, StringComparison.OrdinalIgnoreCase) Then
                                        ' ORDEREDBY gets its own row with the same NewValue. The
                                        ' user can therefore accept the contact change and reject
                                        ' the ordered-by change, or the other way round.
                                        newDifference = New DataDifferences
                                        newDifference.Code = "ORDEREDBY"
                                        newDifference.Name = "ORDEREDBY"
                                        ' On accept, ORDEREDBY is set through SetMasterField like
                                        ' any other master string field.
                                        newDifference.NewValue = (uInfo.FirsName & " " & uInfo.LastName).Trim
                                        newDifference.CurrentValue = entCCMaster.ORDEREDBY
                                        newDifference.Description = "Ordered By"
                                        differences.Add(newDifference)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' neededBy wins over searchStartDate for the due-back date. searchStartDate is
                    ' used only when neededBy is blank. A neededBy that is present but fails
                    ' IsDate produces no due-back row at all, and it does not fall through to
                    ' searchStartDate.
                    If myResponse.neededBy <> String.Empty Then
                        ' IsDate reads the text with the current culture's date rules, so whether
                        ' this branch runs can depend on the machine's regional settings.
                        If IsDate(myResponse.neededBy) Then
                            ' Clearing both holders means a stored ORDBACKDAT of Nothing compares
                            ' as empty text, not as a value left over from an earlier load step.
                            tmp = String.Empty
                            tmp1 = String.Empty
                            ' CDate below runs only when a stored due-back date exists. A Nothing
                            ' date keeps tmp empty and so shows a blank current value.
                            If entCCMaster.ORDBACKDAT IsNot Nothing Then
                                ' Both dates are reduced to "MM/dd/yyyy" text, so a difference
                                ' only in time of day is never listed. In a custom format "/" is
                                ' the current culture's date separator, so the text shown follows
                                ' the machine's culture. Both sides use the same format, so the
                                ' comparison is not affected. A stored date that is Nothing stays
                                ' an empty string: it shows as a blank current value, and any
                                ' incoming date counts as a change.
                                tmp = CDate(entCCMaster.ORDBACKDAT).ToString("MM/dd/yyyy")
                            End If

                            If myResponse.neededBy <> String.Empty Then
                                tmp1 = CDate("#" & myResponse.neededBy & "#").ToString("MM/dd/yyyy")
                            End If

                            If Not tmp.Equals(tmp1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                ' Both date sources produce the same Code and Description. Because
                                ' the two are joined by If/ElseIf, at most one due-back row
                                ' appears per load.
                                newDifference.Code = "ORDBACKDAT"
                                newDifference.Name = "ORDBACKDAT"
                                ' The accept handler's SetMasterField reads this text back with
                                ' Date.ParseExact, using the same MM/dd/yyyy pattern and the
                                ' invariant culture, whose date separator is "/".
                                newDifference.NewValue = tmp1
                                ' tmp is empty when ORDBACKDAT was Nothing, so the grid shows a
                                ' blank current date for such a file.
                                newDifference.CurrentValue = tmp
                                newDifference.Description = "Due Back Date"
                                differences.Add(newDifference)
                            End If
                        End If
                    ElseIf myResponse.searchStartDate <> String.Empty Then
                        ' This is the same comparison as for neededBy, with searchStartDate as the
                        ' incoming due-back date.
                        If IsDate(myResponse.searchStartDate) Then
                            ' In this branch the row is indistinguishable in the grid from a
                            ' neededBy row. Only the source of the incoming date differs.
                            tmp = String.Empty
                            tmp1 = String.Empty
                            If entCCMaster.ORDBACKDAT IsNot Nothing Then
                                tmp = CDate(entCCMaster.ORDBACKDAT).ToString("MM/dd/yyyy")
                            End If

                            If myResponse.searchStartDate <> String.Empty Then
                                tmp1 = CDate("#" & myResponse.searchStartDate & "#").ToString("MM/dd/yyyy")
                            End If

                            If Not tmp.Equals(tmp1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                ' The code is ORDBACKDAT in both date branches, so accepting
                                ' either one writes the due-back date.
                                newDifference.Code = "ORDBACKDAT"
                                newDifference.Name = "ORDBACKDAT"
                                newDifference.NewValue = tmp1
                                newDifference.CurrentValue = tmp
                                newDifference.Description = "Due Back Date"
                                differences.Add(newDifference)
                            End If
                        End If
                    End If

                    ' additionalInfo carries the agent file number, closing date, refinance flag,
                    ' amounts and close type. When it is Nothing, none of these are compared and
                    ' REFINANCE and CLOSETYPE are not defaulted.
                    If Not myResponse.additionalInfo Is Nothing Then
                        ' UserFileNo is compared with AGNTFILENO as text. The file's own fileNo
                        ' plays no part in this check.
                        If myResponse.additionalInfo.UserFileNo <> String.Empty Then
                            ' A blank UserFileNo gives no row, so an agent file number on record
                            ' can be changed here but never cleared.
                            If Not entCCMaster.AGNTFILENO.Equals(myResponse.additionalInfo.UserFileNo, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "AGNTFILENO"
                                newDifference.Name = "AGNTFILENO"
                                newDifference.NewValue = myResponse.additionalInfo.UserFileNo
                                newDifference.CurrentValue = entCCMaster.AGNTFILENO
                                newDifference.Description = "Agent File No"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' closingDate is only tested for Nothing, not with IsDate. CDate throws on
                        ' a value it cannot convert, and the Catch then ends the load before the
                        ' grid is bound.
                        If myResponse.additionalInfo.closingDate IsNot Nothing Then
                            ' Reset because tmp and tmp1 may still hold the due-back dates from
                            ' the block above. Without the reset, a Nothing CLOSEDATE would be
                            ' compared against the leftover due-back date.
                            tmp = String.Empty
                            ' Both holders are emptied together, so a stored CLOSEDATE of Nothing
                            ' shows as a blank current date and any incoming date counts as a
                            ' change.
                            tmp1 = String.Empty
                            ' The stored closing date is formatted only when present. CDate on the
                            ' nullable value gives the date, and the format drops its time of day.
                            If entCCMaster.CLOSEDATE IsNot Nothing Then
                                tmp = CDate(entCCMaster.CLOSEDATE).ToString("MM/dd/yyyy")
                            End If

                            ' Unlike the due-back dates, closingDate is passed to CDate as it is,
                            ' with no # signs around it.
                            tmp1 = CDate(myResponse.additionalInfo.closingDate).ToString("MM/dd/yyyy")

                            If Not tmp.Equals(tmp1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                ' On accept, SetMasterField's Date branch parses this MM/dd/yyyy
                                ' text back into CLOSEDATE.
                                newDifference.Code = "CLOSEDATE"
                                newDifference.Name = "CLOSEDATE"
                                newDifference.NewValue = tmp1
                                newDifference.CurrentValue = tmp
                                newDifference.Description = "Closing Date"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' A Nothing REFINANCE is defaulted to False and the default is written
                        ' onto entCCMaster. The comparison and the current value shown then both
                        ' use False, so an incoming False on such a file adds no row.
                        If entCCMaster.REFINANCE Is Nothing Then
                            ' The defaults written onto entCCMaster here, and likewise those for
                            ' SALESPRICE, LOANAMOUNT and CLOSETYPE below, are saved with the
                            ' record whenever the user ticks any master row. This happens because
                            ' the accept handler saves the whole entCCMaster in that case.
                            entCCMaster.REFINANCE = False
                        End If

                        ' This is a Boolean comparison, so letter case and formatting play no
                        ' part. isRefinance is compared exactly as the order sent it.
                        If entCCMaster.REFINANCE <> myResponse.additionalInfo.isRefinance Then
                            newDifference = New DataDifferences
                            newDifference.Code = "REFINANCE"
                            newDifference.Name = "REFINANCE"
                            ' NewValue holds the incoming Boolean. On accept the cell's ToString
                            ' text goes to SetMasterField, whose Boolean branch turns "True" or
                            ' "False" back into a value with CBool.
                            newDifference.NewValue = myResponse.additionalInfo.isRefinance
                            ' For a file whose REFINANCE was Nothing, this shows False, because
                            ' the default was written just above.
                            newDifference.CurrentValue = entCCMaster.REFINANCE
                            newDifference.Description = "Refinance"
                            differences.Add(newDifference)
                        End If

                        ' Everything from here down to the closing-type check is nested under a
                        ' non-blank salesPrice. When salesPrice is blank, the loan amount, the
                        ' property-owner note and the closing-type comparison are all skipped,
                        ' even if those values were sent.
                        If myResponse.additionalInfo.salesPrice <> String.Empty Then
                            ' Defaulting SALESPRICE to 0 is what allows .Value to be read below,
                            ' since .Value on an empty nullable throws. The 0 is written onto
                            ' entCCMaster as well.
                            If entCCMaster.SALESPRICE Is Nothing Then
                                ' The 0 is written before the incoming price is even parsed. A
                                ' stored Nothing price therefore becomes 0 on entCCMaster even
                                ' when the incoming price then turns out to be 0 and no row is
                                ' added.
                                entCCMaster.SALESPRICE = 0
                            End If

                            ' tmp1Decimal is overwritten at once. Its value after the conversion
                            ' alone decides whether a price row can appear.
                            Dim tmp1Decimal As Decimal = 0
                            ' CType of the text to Decimal throws on text that is not a number,
                            ' which ends the load in the Catch. A price of 0 is treated as not
                            ' sent.
                            tmp1Decimal = CType(myResponse.additionalInfo.salesPrice, Decimal)
                            ' For example, salesPrice "250000" against a stored 249999.99 gives
                            ' "250,000.00" against "249,999.99", so a row is added. Against a
                            ' stored 250000.004, both sides give "250,000.00" and no row is added.
                            If tmp1Decimal <> 0 Then
                                ' Amounts are compared as text in the "###,###,###.00" format,
                                ' which rounds to two decimals, so values that differ only past
                                ' the cents count as equal. Example: 250000 gives "250,000.00",
                                ' 1234.567 gives "1,234.57", and 0 gives ".00" because the #
                                ' placeholders drop a lone leading zero. A stored price that was
                                ' Nothing, now defaulted to 0, therefore shows as ".00". Group and
                                ' decimal separators follow the current culture, the same for both
                                ' sides.
                                If Not entCCMaster.SALESPRICE.Value.ToString("###,###,###.00").Equals(tmp1Decimal.ToString("###,###,###.00"), StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    ' SALESPRICE is a master code, so on accept it reaches
                                    ' SetMasterField's last branch. There CDec reads the formatted
                                    ' text and Convert.ChangeType converts the result to the
                                    ' property's underlying type.
                                    newDifference.Code = "SALESPRICE"
                                    newDifference.Name = "SALESPRICE"
                                    ' The text keeps its group separators. CDec reads them with
                                    ' the current culture, the same culture that wrote them here.
                                    ' ".00" reads back as 0.
                                    newDifference.NewValue = tmp1Decimal.ToString("###,###,###.00")
                                    ' This calls .Value on SALESPRICE, which is safe only because
                                    ' of the 0 default set above.
                                    newDifference.CurrentValue = entCCMaster.SALESPRICE.Value.ToString("###,###,###.00")
                                    newDifference.Description = "Sales Price"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' loanamount is looked at only inside the salesPrice block, and only
                            ' when its own text is non-blank.
                            If myResponse.additionalInfo.loanamount <> String.Empty Then
                                If entCCMaster.LOANAMOUNT Is Nothing Then
                                    ' As with SALESPRICE, the 0 lands on entCCMaster even when the
                                    ' incoming loan amount then rounds to 0 and no row is added.
                                    entCCMaster.LOANAMOUNT = 0
                                End If

                                ' tmp1Int is replaced by the conversion on the next statement, so
                                ' its starting 0 has no effect.
                                Dim tmp1Int As Integer = 0
                                ' CType of the text to Integer rounds to a whole number, halves to
                                ' even. For example, "149999.6" becomes 150000 and "2.5" becomes
                                ' 2. Text that is not a number, or a value beyond Integer.MaxValue
                                ' (2,147,483,647), throws and ends the load in the Catch.
                                tmp1Int = CType(myResponse.additionalInfo.loanamount, Integer)

                                ' A loan amount that rounds to 0, such as "0.4", is treated the
                                ' same as one that was not sent.
                                If tmp1Int <> 0 Then
                                    ' Only the incoming side has been rounded. For example,
                                    ' loanamount "150000" gives "150,000.00", so a stored
                                    ' 150000.40, shown as "150,000.40", is listed as a change.
                                    If Not entCCMaster.LOANAMOUNT.Value.ToString("###,###,###.00").Equals(tmp1Int.ToString("###,###,###.00"), StringComparison.OrdinalIgnoreCase) Then
                                        newDifference = New DataDifferences
                                        newDifference.Code = "LOANAMOUNT"
                                        newDifference.Name = "LOANAMOUNT"
                                        ' The incoming side is always a whole number, so NewValue
                                        ' always ends in ".00".
                                        newDifference.NewValue = tmp1Int.ToString("###,###,###.00")
                                        newDifference.CurrentValue = entCCMaster.LOANAMOUNT.Value.ToString("###,###,###.00")
                                        newDifference.Description = "Loan Amount"
                                        differences.Add(newDifference)
                                    End If
                                End If
                            End If

                            ' The owner name from additionalInfo is offered as a note, not as a
                            ' field row.
                            If myResponse.additionalInfo.propertyOwnerName <> String.Empty Then
                                ' Notes entries are plain text lines. The accept handler joins
                                ' them with line breaks into one rich-text file note, so the order
                                ' in which they are added here is the order they appear in that
                                ' note.
                                Notes.Add("Property Owner: " & myResponse.additionalInfo.propertyOwnerName)
                            End If

                            ' A Nothing CLOSETYPE is treated as 2, both for the comparison and for
                            ' the current value shown, and 2 is written back onto entCCMaster.
                            If entCCMaster.CLOSETYPE Is Nothing Then
                                ' After this default, .Value is never read on CLOSETYPE; the
                                ' comparison below uses the nullable directly.
                                entCCMaster.CLOSETYPE = 2
                            End If

                            ' The codes are compared. GetClosingTypeDescription only turns each
                            ' side into display text, so both values in the grid are descriptions,
                            ' not codes.
                            If entCCMaster.CLOSETYPE <> myResponse.additionalInfo.loanType Then
                                newDifference = New DataDifferences
                                ' CLOSETYPE is not a property code or a buyer/seller code, so on
                                ' accept it goes to SetMasterField.
                                newDifference.Code = "CLOSETYPE"
                                newDifference.Name = "CLOSETYPE"
                                ' SetMasterField's CLOSETYPE branch maps the shown description
                                ' back to a code. It tries codes 0 to 9 in turn and takes the
                                ' first one whose GetClosingTypeDescription equals the grid text.
                                newDifference.NewValue = HelperFunctions.GetClosingTypeDescription(myResponse.additionalInfo.loanType)
                                ' For a file whose CLOSETYPE was Nothing, this shows the
                                ' description of code 2, because the default was written just
                                ' above.
                                newDifference.CurrentValue = HelperFunctions.GetClosingTypeDescription(entCCMaster.CLOSETYPE)
                                newDifference.Description = "Type of Closing"
                                differences.Add(newDifference)
                            End If
                        End If
                    End If

                    ' One DAL of each kind is reused to create the initialized BSINFO and BSCORP
                    ' records for every party below.
                    Dim bsInfoDAL1 As New BsInfoDAL(dataPath, dbEngine)
                    ' corpInfoDAL is used only for Initialize_Field_Values in the parties loop and
                    ' for the stored corporation reads after the searcher block.
                    Dim corpInfoDAL As New BsCorpDAL(dataPath, dbEngine)

                    ' Counts only lenders with a name, in the order they appear in parties.
                    Dim lenderCounter As Integer = 0

                    ' parties is walked once, in the order sent. Lender numbering and the order of
                    ' the commission entries in Notes both follow that order.
                    If Not myResponse.parties Is Nothing Then
                        ' Party types are matched exactly and case-sensitively, and any other
                        ' partytype is ignored. The buyers and sellers built here are only
                        ' collected; they are compared with the stored records after the searcher
                        ' block.
                        For Each party As Party In myResponse.parties
                            ' Each party falls into at most one Case, so a party is never treated
                            ' as both a buyer and a broker in one pass.
                            Select Case party.partytype
                                Case Is = "Borrower"
                                    ' A borrower with a blank name is skipped entirely, including
                                    ' its corporation record.
                                    If party.name <> String.Empty Then
                                        ' Each party starts from its own initialized record.
                                        ' Fields the party does not supply keep those initial
                                        ' values, and the later non-blank test decides whether
                                        ' they are compared at all.
                                        Dim newBuyer As BSINFO = bsInfoDAL1.Initialize_Field_Values
                                        ' Borrower always takes order 1 and CoBorrower order 2.
                                        ' Two parties of the same type both get the same order,
                                        ' are both compared against the same stored record later,
                                        ' and each adds its own rows.
                                        newBuyer.BSORDER = 1
                                        ' BSFLAG and BSORDER are what the accept handler relies
                                        ' on. A ticked code such as "BBSFIRST1" is split into flag
                                        ' B, field BSFIRST and order 1, and the value copied is
                                        ' taken from the first entry in buyers whose BSORDER is 1.
                                        newBuyer.BSFLAG = "B"
                                        ' The full name and its parts are copied separately, and
                                        ' no step here checks that they agree. Each is compared
                                        ' and can be accepted on its own row.
                                        newBuyer.BSNAME = party.name
                                        newBuyer.BSFIRST = party.firstname
                                        newBuyer.BSMIDDLE = party.middlename
                                        newBuyer.BSLASTNAME = party.lastname
                                        ' Without an Address object, the four address fields keep
                                        ' their initialized values.
                                        If party.Address IsNot Nothing Then
                                            newBuyer.BSSTREET = party.Address.street
                                            newBuyer.BSCITY = party.Address.city
                                            ' Party address state is stored as received. Only the
                                            ' property and customer states go through
                                            ' StateInitialsToName, so buyer and seller states are
                                            ' compared in the form the order sent.
                                            newBuyer.BSSTATE = party.Address.state
                                            newBuyer.BSZIP = party.Address.zipcode
                                        End If
                                        newBuyer.BSSSNTAXID = party.SSN
                                        ' The formatted number is written back onto the party
                                        ' itself and then copied into the buyer, so the later
                                        ' comparisons see the formatted form.
                                        party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)
                                        ' The blank test applies to the formatted number. A home
                                        ' phone that PhoneNumberFormat turns into empty text
                                        ' therefore leaves slot 1 free for the cell phone.
                                        If party.homephone <> String.Empty Then
                                            ' The type labels "Home" and "Cell" are set here and
                                            ' compared later as text, just like the numbers.
                                            newBuyer.BSPHONE1 = party.homephone
                                            newBuyer.BSPHONE1TY = "Home"
                                        End If
                                        ' The cell phone is formatted only after the home phone
                                        ' has taken its slot, so the slot test below sees the
                                        ' final home value.
                                        party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                        ' Phone slots: the home phone takes slot 1. A cell phone
                                        ' takes slot 1 only when there is no home phone, and slot
                                        ' 2 otherwise. The slot-1 test relies on VB treating
                                        ' Nothing as empty, so it holds whether
                                        ' Initialize_Field_Values leaves BSPHONE1 as Nothing or as
                                        ' an empty string.
                                        If party.cellphone <> String.Empty Then
                                            ' For example, with no home phone and a cell phone,
                                            ' BSPHONE1 becomes the cell number with type "Cell"
                                            ' and BSPHONE2 stays initialized. With both phones,
                                            ' the home number sits in slot 1 and the cell number
                                            ' in slot 2.
                                            If newBuyer.BSPHONE1 = String.Empty Then
                                                newBuyer.BSPHONE1 = party.cellphone
                                                newBuyer.BSPHONE1TY = "Cell"
                                            Else
                                                ' BSPHONE2 is set only when both phones were sent,
                                                ' so buyer phone-2 rows can appear on this path only
                                                ' in that case.
                                                newBuyer.BSPHONE2 = party.cellphone
                                                newBuyer.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        ' Only one incoming email is carried, into BSEMAIL1. No
                                        ' other email field of the buyer is set here.
                                        newBuyer.BSEMAIL1 = party.email

                                        ' The subtype is lower-cased, so its case does not matter.
                                        ' Any subtype other than man, woman or corporation leaves
                                        ' BSTYPE as Initialize_Field_Values set it.
                                        If party.PartySubType IsNot Nothing Then
                                            ' A Nothing subtype skips the whole type step, so no
                                            ' corporation record is created for it.
                                            Select Case party.PartySubType.ToLower
                                                Case Is = "man"
                                                    newBuyer.BSTYPE = "M"
                                                Case Is = "woman"
                                                    newBuyer.BSTYPE = "W"
                                                Case Is = "corporation"
                                                    ' The corporation record is created only for the
                                                    ' "corporation" subtype. A man or woman party never
                                                    ' adds an entry to buyersCorp.
                                                    newBuyer.BSTYPE = "C"
                                                    ' A corporation also gets a BSCORP record keyed by
                                                    ' file number, flag and order, and named after the
                                                    ' party. It copies BSFLAG, BSORDER and BSNAME from
                                                    ' newBuyer, so those three must be set before this
                                                    ' point.
                                                    Dim corpInfo As BSCORP = corpInfoDAL.Initialize_Field_Values
                                                    ' CORPFILENO comes from this form's fileNo, and the
                                                    ' accept handler passes fileNo again when it saves
                                                    ' the record.
                                                    corpInfo.CORPFILENO = fileNo
                                                    corpInfo.CORPFLAG = newBuyer.BSFLAG
                                                    corpInfo.CORPORDER = newBuyer.BSORDER
                                                    corpInfo.CORPNAME = newBuyer.BSNAME
                                                    ' The accept handler saves only the corporation
                                                    ' entry whose CORPFLAG and CORPORDER match a party
                                                    ' it is saving. That party is saved only when one of
                                                    ' its rows was ticked, so a corporation with no
                                                    ' ticked row is not written.
                                                    buyersCorp.Add(corpInfo)
                                            End Select
                                        End If
                                        ' The buyer is added even when none of its fields differs
                                        ' from the stored record. buyers holds every named
                                        ' borrower, not only the changed ones.
                                        buyers.Add(newBuyer)
                                    End If

                                ' CoBorrower repeats the Borrower steps field for field. Only the
                                ' order differs.
                                Case Is = "CoBorrower"
                                    If party.name <> String.Empty Then
                                        Dim newBuyer As BSINFO = bsInfoDAL1.Initialize_Field_Values
                                        ' Order 2 is what ties a CoBorrower to stored buyer 2 and
                                        ' to codes ending in 2, such as "BBSNAME2".
                                        newBuyer.BSORDER = 2
                                        newBuyer.BSFLAG = "B"
                                        newBuyer.BSNAME = party.name
                                        newBuyer.BSFIRST = party.firstname
                                        newBuyer.BSMIDDLE = party.middlename
                                        newBuyer.BSLASTNAME = party.lastname
                                        If party.Address IsNot Nothing Then
                                            newBuyer.BSSTREET = party.Address.street
                                            newBuyer.BSCITY = party.Address.city
                                            newBuyer.BSSTATE = party.Address.state
                                            newBuyer.BSZIP = party.Address.zipcode
                                        End If
                                        newBuyer.BSSSNTAXID = party.SSN
                                        party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)
                                        If party.homephone <> String.Empty Then
                                            newBuyer.BSPHONE1 = party.homephone
                                            newBuyer.BSPHONE1TY = "Home"
                                        End If
                                        party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                        If party.cellphone <> String.Empty Then
                                            If newBuyer.BSPHONE1 = String.Empty Then
                                                newBuyer.BSPHONE1 = party.cellphone
                                                newBuyer.BSPHONE1TY = "Cell"
                                            Else
                                                newBuyer.BSPHONE2 = party.cellphone
                                                newBuyer.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        newBuyer.BSEMAIL1 = party.email

                                        If party.PartySubType IsNot Nothing Then
                                            Select Case party.PartySubType.ToLower
                                                Case Is = "man"
                                                    newBuyer.BSTYPE = "M"
                                                Case Is = "woman"
                                                    newBuyer.BSTYPE = "W"
                                                Case Is = "corporation"
                                                    newBuyer.BSTYPE = "C"
                                                    Dim corpInfo As BSCORP = corpInfoDAL.Initialize_Field_Values
                                                    corpInfo.CORPFILENO = fileNo
                                                    corpInfo.CORPFLAG = newBuyer.BSFLAG
                                                    corpInfo.CORPORDER = newBuyer.BSORDER
                                                    corpInfo.CORPNAME = newBuyer.BSNAME
                                                    buyersCorp.Add(corpInfo)
                                            End Select
                                        End If
                                        ' The accept handler's lookup uses First on buyers with
                                        ' the row's order. If two borrowers of the same type were
                                        ' sent, the earlier one's values are the ones saved.
                                        buyers.Add(newBuyer)
                                    End If

                                ' Sellers follow the borrower rules with flag "S". Seller takes
                                ' order 1, CoSeller takes order 2, and corporations go to
                                ' sellersCorp.
                                Case Is = "Seller"
                                    ' Seller parties are built exactly like buyers, but they end
                                    ' up in sellers. The accept handler searches that list for
                                    ' codes that begin with S.
                                    If party.name <> String.Empty Then
                                        Dim newSeller As BSINFO = bsInfoDAL1.Initialize_Field_Values
                                        newSeller.BSORDER = 1
                                        ' Flag "S" is also what the stored-record read after the
                                        ' searcher block uses, so sellers are matched only against
                                        ' stored sellers.
                                        newSeller.BSFLAG = "S"
                                        newSeller.BSNAME = party.name
                                        newSeller.BSFIRST = party.firstname
                                        newSeller.BSMIDDLE = party.middlename
                                        newSeller.BSLASTNAME = party.lastname
                                        If party.Address IsNot Nothing Then
                                            newSeller.BSSTREET = party.Address.street
                                            newSeller.BSCITY = party.Address.city
                                            newSeller.BSSTATE = party.Address.state
                                            newSeller.BSZIP = party.Address.zipcode
                                        End If
                                        newSeller.BSSSNTAXID = party.SSN
                                        party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)
                                        If party.homephone <> String.Empty Then
                                            newSeller.BSPHONE1 = party.homephone
                                            newSeller.BSPHONE1TY = "Home"
                                        End If
                                        party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                        If party.cellphone <> String.Empty Then
                                            If newSeller.BSPHONE1 = String.Empty Then
                                                newSeller.BSPHONE1 = party.cellphone
                                                newSeller.BSPHONE1TY = "Cell"
                                            Else
                                                newSeller.BSPHONE2 = party.cellphone
                                                newSeller.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        newSeller.BSEMAIL1 = party.email

                                        If party.PartySubType IsNot Nothing Then
                                            Select Case party.PartySubType.ToLower
                                                Case Is = "man"
                                                    newSeller.BSTYPE = "M"
                                                Case Is = "woman"
                                                    newSeller.BSTYPE = "W"
                                                Case Is = "corporation"
                                                    newSeller.BSTYPE = "C"
                                                    Dim corpInfo As BSCORP = corpInfoDAL.Initialize_Field_Values
                                                    corpInfo.CORPFILENO = fileNo
                                                    corpInfo.CORPFLAG = newSeller.BSFLAG
                                                    corpInfo.CORPORDER = newSeller.BSORDER
                                                    corpInfo.CORPNAME = newSeller.BSNAME
                                                    sellersCorp.Add(corpInfo)
                                            End Select
                                        End If
                                        ' Rows for a seller are built only from entries in this
                                        ' list. The accept handler's First call on sellers
                                        ' therefore always finds a seller with the row's order.
                                        sellers.Add(newSeller)
                                    End If

                                ' CoSeller mirrors Seller with order 2, as CoBorrower mirrors
                                ' Borrower.
                                Case Is = "CoSeller"
                                    If party.name <> String.Empty Then
                                        Dim newSeller As BSINFO = bsInfoDAL1.Initialize_Field_Values
                                        ' A corporation CoSeller's BSCORP record also gets order
                                        ' 2, copied from this field.
                                        newSeller.BSORDER = 2
                                        newSeller.BSFLAG = "S"
                                        newSeller.BSNAME = party.name
                                        newSeller.BSFIRST = party.firstname
                                        newSeller.BSMIDDLE = party.middlename
                                        newSeller.BSLASTNAME = party.lastname
                                        If party.Address IsNot Nothing Then
                                            newSeller.BSSTREET = party.Address.street
                                            newSeller.BSCITY = party.Address.city
                                            newSeller.BSSTATE = party.Address.state
                                            newSeller.BSZIP = party.Address.zipcode
                                        End If
                                        newSeller.BSSSNTAXID = party.SSN
                                        party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)
                                        If party.homephone <> String.Empty Then
                                            newSeller.BSPHONE1 = party.homephone
                                            newSeller.BSPHONE1TY = "Home"
                                        End If
                                        party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)
                                        If party.cellphone <> String.Empty Then
                                            If newSeller.BSPHONE1 = String.Empty Then
                                                newSeller.BSPHONE1 = party.cellphone
                                                newSeller.BSPHONE1TY = "Cell"
                                            Else
                                                newSeller.BSPHONE2 = party.cellphone
                                                newSeller.BSPHONE2TY = "Cell"
                                            End If
                                        End If

                                        newSeller.BSEMAIL1 = party.email

                                        If party.PartySubType IsNot Nothing Then
                                            Select Case party.PartySubType.ToLower
                                                Case Is = "man"
                                                    newSeller.BSTYPE = "M"
                                                Case Is = "woman"
                                                    newSeller.BSTYPE = "W"
                                                Case Is = "corporation"
                                                    newSeller.BSTYPE = "C"
                                                    Dim corpInfo As BSCORP = corpInfoDAL.Initialize_Field_Values
                                                    corpInfo.CORPFILENO = fileNo
                                                    corpInfo.CORPFLAG = newSeller.BSFLAG
                                                    corpInfo.CORPORDER = newSeller.BSORDER
                                                    corpInfo.CORPNAME = newSeller.BSNAME
                                                    sellersCorp.Add(corpInfo)
                                            End Select
                                        End If
                                        ' As with buyers, every named seller is kept, whether or
                                        ' not it differs from the file.
                                        sellers.Add(newSeller)
                                    End If

                                ' Every named lender becomes an existing mortgage with only
                                ' MTGRNAME filled. Only the first named lender is compared with
                                ' the file's LEND* fields; later lenders appear only in ExistMtgs.
                                ' A lender with a blank name is neither counted nor added.
                                Case Is = "Lender"
                                    If party.name <> String.Empty Then
                                        ' Only MTGRNAME is set here. The accept handler fills
                                        ' EMTGPROPID with property 1's PROPIDENT before passing
                                        ' the whole list to AddNewRecords.
                                        Dim newMtg As EXISTMTG = New EXISTMTG
                                        newMtg.MTGRNAME = party.name
                                        ' Lenders are added to ExistMtgs before any check against
                                        ' the file's own lender fields. A lender that already
                                        ' matches LENDNAME still becomes an existing-mortgage
                                        ' entry.
                                        ExistMtgs.Add(newMtg)
                                        ' The counter rises only for named lenders, so a
                                        ' blank-named first lender does not stop the next named
                                        ' one from being compared.
                                        lenderCounter += 1
                                        ' Later lenders skip every block below, including the
                                        ' phone formatting, so their party phones stay as sent.
                                        If lenderCounter = 1 Then
                                            ' No blank check of its own, because the enclosing
                                            ' test already requires a name.
                                            If Not entCCMaster.LENDNAME.Equals(party.name, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                ' LENDNAME is a master code, and it is accepted
                                                ' through SetMasterField like the other LEND fields.
                                                newDifference.Code = "LENDNAME"
                                                newDifference.Name = "LENDNAME"
                                                newDifference.NewValue = party.name
                                                newDifference.CurrentValue = entCCMaster.LENDNAME
                                                newDifference.Description = "Lender Name"
                                                differences.Add(newDifference)
                                            End If
                                            ' The contact, address parts, email and phones of the
                                            ' first lender are each compared only when sent. The
                                            ' address parts also need party.Address.
                                            If party.contact <> String.Empty Then
                                                ' The contact comes from party.contact. Buyers and
                                                ' sellers never read that property.
                                                If Not entCCMaster.LENDCONTCT.Equals(party.contact, StringComparison.OrdinalIgnoreCase) Then
                                                    newDifference = New DataDifferences
                                                    newDifference.Code = "LENDCONTCT"
                                                    newDifference.Name = "LENDCONTCT"
                                                    newDifference.NewValue = party.contact
                                                    newDifference.CurrentValue = entCCMaster.LENDCONTCT
                                                    newDifference.Description = "Lender Contact"
                                                    differences.Add(newDifference)
                                                End If
                                            End If

                                            ' All four address checks sit under this test. A
                                            ' lender with no Address object gets no street, city,
                                            ' state or zip rows.
                                            If party.Address IsNot Nothing Then
                                                If party.Address.street <> String.Empty Then
                                                    If Not entCCMaster.LENDSTRET1.Equals(party.Address.street, StringComparison.OrdinalIgnoreCase) Then
                                                        newDifference = New DataDifferences
                                                        newDifference.Code = "LENDSTRET1"
                                                        newDifference.Name = "LENDSTRET1"
                                                        newDifference.NewValue = party.Address.street
                                                        newDifference.CurrentValue = entCCMaster.LENDSTRET1
                                                        newDifference.Description = "Lender Street"
                                                        differences.Add(newDifference)
                                                    End If
                                                End If

                                                ' Each address part has its own blank test, so a
                                                ' lender address with only a city compares only the
                                                ' city.
                                                If party.Address.city <> String.Empty Then
                                                    If Not entCCMaster.LENDCITY.Equals(party.Address.city, StringComparison.OrdinalIgnoreCase) Then
                                                        newDifference = New DataDifferences
                                                        newDifference.Code = "LENDCITY"
                                                        newDifference.Name = "LENDCITY"
                                                        newDifference.NewValue = party.Address.city
                                                        newDifference.CurrentValue = entCCMaster.LENDCITY
                                                        newDifference.Description = "Lender City"
                                                        differences.Add(newDifference)
                                                    End If
                                                End If

                                                ' The lender state is compared as sent.
                                                ' StateInitialsToName is applied only to the
                                                ' property and customer states.
                                                If party.Address.state <> String.Empty Then
                                                    If Not entCCMaster.LENDSTATE.Equals(party.Address.state, StringComparison.OrdinalIgnoreCase) Then
                                                        newDifference = New DataDifferences
                                                        newDifference.Code = "LENDSTATE"
                                                        newDifference.Name = "LENDSTATE"
                                                        newDifference.NewValue = party.Address.state
                                                        newDifference.CurrentValue = entCCMaster.LENDSTATE
                                                        newDifference.Description = "Lender State"
                                                        differences.Add(newDifference)
                                                    End If
                                                End If
                                                If party.Address.zipcode <> String.Empty Then
                                                    If Not entCCMaster.LENDZIP.Equals(party.Address.zipcode, StringComparison.OrdinalIgnoreCase) Then
                                                        newDifference = New DataDifferences
                                                        newDifference.Code = "LENDZIP"
                                                        newDifference.Name = "LENDZIP"
                                                        newDifference.NewValue = party.Address.zipcode
                                                        newDifference.CurrentValue = entCCMaster.LENDZIP
                                                        newDifference.Description = "Lender Zip"
                                                        differences.Add(newDifference)
                                                    End If
                                                End If
                                            End If

                                            ' The lender email is compared with LENDEMAIL only for
                                            ' the first named lender.
                                            If party.email <> String.Empty Then
                                                If Not entCCMaster.LENDEMAIL.Equals(party.email, StringComparison.OrdinalIgnoreCase) Then
                                                    newDifference = New DataDifferences
                                                    newDifference.Code = "LENDEMAIL"
                                                    newDifference.Name = "LENDEMAIL"
                                                    newDifference.NewValue = party.email
                                                    newDifference.CurrentValue = entCCMaster.LENDEMAIL
                                                    newDifference.Description = "Lender Email"
                                                    differences.Add(newDifference)
                                                End If
                                            End If

                                            ' For a lender, the home phone is compared with
                                            ' LENDPHONE1 and the cell phone with LENDPHONE2, each
                                            ' only when present. Unlike buyers and sellers, a cell
                                            ' phone never moves into slot 1.
                                            party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)

                                            ' The blank test follows the formatting, so a home
                                            ' phone that formats to empty text adds no row and
                                            ' leaves LENDPHONE1 unformatted.
                                            If party.homephone <> String.Empty Then
                                                entCCMaster.LENDPHONE1 = HelperFunctions.PhoneNumberFormat(entCCMaster.LENDPHONE1)
                                                If Not entCCMaster.LENDPHONE1.Equals(party.homephone, StringComparison.OrdinalIgnoreCase) Then
                                                    newDifference = New DataDifferences
                                                    newDifference.Code = "LENDPHONE1"
                                                    newDifference.Name = "LENDPHONE1"
                                                    ' NewValue is the formatted incoming number, and
                                                    ' accepting it stores that formatted text in
                                                    ' LENDPHONE1.
                                                    newDifference.NewValue = party.homephone
                                                    newDifference.CurrentValue = entCCMaster.LENDPHONE1
                                                    newDifference.Description = "Lender Phone 1"
                                                    differences.Add(newDifference)
                                                End If
                                            End If

                                            ' Here the cell phone is formatted only after the
                                            ' home-phone check has finished, so the two slots are
                                            ' handled fully independently.
                                            party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)

                                            ' The stored LENDPHONE2 is formatted only when an
                                            ' incoming cell phone exists, so a lender with no cell
                                            ' phone leaves LENDPHONE2 untouched.
                                            If party.cellphone <> String.Empty Then
                                                entCCMaster.LENDPHONE2 = HelperFunctions.PhoneNumberFormat(entCCMaster.LENDPHONE2)
                                                If Not entCCMaster.LENDPHONE2.Equals(party.cellphone, StringComparison.OrdinalIgnoreCase) Then
                                                    newDifference = New DataDifferences
                                                    newDifference.Code = "LENDPHONE2"
                                                    newDifference.Name = "LENDPHONE2"
                                                    newDifference.NewValue = party.cellphone
                                                    newDifference.CurrentValue = entCCMaster.LENDPHONE2
                                                    newDifference.Description = "Lender Phone 2"
                                                    differences.Add(newDifference)
                                                End If
                                            End If
                                        End If
                                    End If

                                ' ListingBroker maps to the RLT1 fields and SellingBroker to the
                                ' RLT2 fields. Unlike lenders there is no counter: every broker
                                ' party of the type is compared, so two listing brokers can each
                                ' add RLT1 rows. Each field is checked on its own, so a broker
                                ' with a blank name still has its contact, address, email and
                                ' phones compared.
                                Case Is = "ListingBroker"

                                    ' With two listing brokers, the second one's rows share the
                                    ' first one's Descriptions. Because the sort is stable, they
                                    ' appear right after the first broker's rows in the grid.
                                    If party.name <> String.Empty Then
                                        ' RLT1NAME must not be Nothing on the file, or this
                                        ' .Equals throws and the Catch ends the load.
                                        If Not entCCMaster.RLT1NAME.Equals(party.name, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT1NAME"
                                            newDifference.Name = "RLT1NAME"
                                            newDifference.NewValue = party.name
                                            newDifference.CurrentValue = entCCMaster.RLT1NAME
                                            newDifference.Description = "Listing Broker"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' The broker contact is checked against two stored fields,
                                    ' RLT1CONTCT and REALTYAGT1, and each mismatch is listed as
                                    ' its own row.
                                    If party.contact <> String.Empty Then
                                        If Not entCCMaster.RLT1CONTCT.Equals(party.contact, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT1CONTCT"
                                            newDifference.Name = "RLT1CONTCT"
                                            newDifference.NewValue = party.contact
                                            newDifference.CurrentValue = entCCMaster.RLT1CONTCT
                                            newDifference.Description = "Listing Broker Contact"
                                            differences.Add(newDifference)
                                        End If

                                        ' For example, if RLT1CONTCT already equals the contact
                                        ' and REALTYAGT1 is blank, only the REALTYAGT1 row is
                                        ' added.
                                        If Not entCCMaster.REALTYAGT1.Equals(party.contact, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "REALTYAGT1"
                                            newDifference.Name = "REALTYAGT1"
                                            newDifference.NewValue = party.contact
                                            newDifference.CurrentValue = entCCMaster.REALTYAGT1
                                            newDifference.Description = "Listing Agent"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' The broker's address parts follow the lender pattern, each
                                    ' under its own blank test, all nested under a non-Nothing
                                    ' Address.
                                    If party.Address IsNot Nothing Then
                                        If party.Address.street <> String.Empty Then
                                            If Not entCCMaster.RLT1STRET1.Equals(party.Address.street, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT1STRET1"
                                                newDifference.Name = "RLT1STRET1"
                                                newDifference.NewValue = party.Address.street
                                                newDifference.CurrentValue = entCCMaster.RLT1STRET1
                                                newDifference.Description = "Listing Broker Street"
                                                differences.Add(newDifference)
                                            End If
                                        End If

                                        If party.Address.city <> String.Empty Then
                                            If Not entCCMaster.RLT1CITY.Equals(party.Address.city, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT1CITY"
                                                newDifference.Name = "RLT1CITY"
                                                newDifference.NewValue = party.Address.city
                                                newDifference.CurrentValue = entCCMaster.RLT1CITY
                                                newDifference.Description = "Listing Broker City"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                        If party.Address.state <> String.Empty Then
                                            If Not entCCMaster.RLT1STATE.Equals(party.Address.state, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT1STATE"
                                                newDifference.Name = "RLT1STATE"
                                                newDifference.NewValue = party.Address.state
                                                newDifference.CurrentValue = entCCMaster.RLT1STATE
                                                newDifference.Description = "Listing Broker State"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                        If party.Address.zipcode <> String.Empty Then
                                            If Not entCCMaster.RLT1ZIP.Equals(party.Address.zipcode, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT1ZIP"
                                                newDifference.Name = "RLT1ZIP"
                                                newDifference.NewValue = party.Address.zipcode
                                                newDifference.CurrentValue = entCCMaster.RLT1ZIP
                                                newDifference.Description = "Listing Broker Zip"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                    End If

                                    ' The broker email is compared with RLT1EMAIL, for every
                                    ' listing broker in the loop.
                                    If party.email <> String.Empty Then
                                        If Not entCCMaster.RLT1EMAIL.Equals(party.email, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT1EMAIL"
                                            newDifference.Name = "RLT1EMAIL"
                                            newDifference.NewValue = party.email
                                            newDifference.CurrentValue = entCCMaster.RLT1EMAIL
                                            newDifference.Description = "Listing Broker Email"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' The party's home phone is formatted in place here, as for
                                    ' lenders, before its blank test.
                                    party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)

                                    If party.homephone <> String.Empty Then
                                        entCCMaster.RLT1PHONE1 = HelperFunctions.PhoneNumberFormat(entCCMaster.RLT1PHONE1)
                                        If Not entCCMaster.RLT1PHONE1.Equals(party.homephone, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT1PHONE1"
                                            newDifference.Name = "RLT1PHONE1"
                                            newDifference.NewValue = party.homephone
                                            newDifference.CurrentValue = entCCMaster.RLT1PHONE1
                                            newDifference.Description = "Listing Broker Phone 1"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)

                                    If party.cellphone <> String.Empty Then
                                        entCCMaster.RLT1PHONE2 = HelperFunctions.PhoneNumberFormat(entCCMaster.RLT1PHONE2)
                                        If Not entCCMaster.RLT1PHONE2.Equals(party.cellphone, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT1PHONE2"
                                            newDifference.Name = "RLT1PHONE2"
                                            newDifference.NewValue = party.cellphone
                                            newDifference.CurrentValue = entCCMaster.RLT1PHONE2
                                            newDifference.Description = "Listing Broker Phone 2"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' A non-zero commission goes to Notes, not to the grid. The
                                    ' number becomes text using the current culture's formatting.
                                    If party.agentPercentage <> 0 Then
                                        ' agentPercentage is joined with &, so a value of 2.5
                                        ' gives "Listing Broker Commission: 2.5" with the
                                        ' culture's decimal separator and no percent sign.
                                        Notes.Add("Listing Broker Commission: " & party.agentPercentage)
                                    End If

                                ' This mirrors ListingBroker field for field against the RLT2
                                ' fields, with REALTYAGT2 as the agent.
                                Case Is = "SellingBroker"
                                    ' A selling broker never touches the RLT1 fields. Two broker
                                    ' parties of different types therefore fill two separate sets
                                    ' of rows.
                                    If party.name <> String.Empty Then
                                        If Not entCCMaster.RLT2NAME.Equals(party.name, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT2NAME"
                                            newDifference.Name = "RLT2NAME"
                                            newDifference.NewValue = party.name
                                            newDifference.CurrentValue = entCCMaster.RLT2NAME
                                            newDifference.Description = "Selling Broker"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' The contact is compared with RLT2CONTCT and with REALTYAGT2
                                    ' under this one blank test.
                                    If party.contact <> String.Empty Then
                                        If Not entCCMaster.RLT2CONTCT.Equals(party.contact, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT2CONTCT"
                                            newDifference.Name = "RLT2CONTCT"
                                            newDifference.NewValue = party.contact
                                            newDifference.CurrentValue = entCCMaster.RLT2CONTCT
                                            newDifference.Description = "Selling Broker Contact"
                                            differences.Add(newDifference)
                                        End If

                                        ' REALTYAGT2 gets its own row and code, so it can be
                                        ' accepted apart from RLT2CONTCT.
                                        If Not entCCMaster.REALTYAGT2.Equals(party.contact, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "REALTYAGT2"
                                            newDifference.Name = "REALTYAGT2"
                                            newDifference.NewValue = party.contact
                                            newDifference.CurrentValue = entCCMaster.REALTYAGT2
                                            newDifference.Description = "Selling Agent"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' A selling broker with no Address object gets no RLT2 address
                                    ' rows.
                                    If party.Address IsNot Nothing Then
                                        If party.Address.street <> String.Empty Then
                                            If Not entCCMaster.RLT2STRET1.Equals(party.Address.street, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT2STRET1"
                                                newDifference.Name = "RLT2STRET1"
                                                newDifference.NewValue = party.Address.street
                                                newDifference.CurrentValue = entCCMaster.RLT2STRET1
                                                newDifference.Description = "Selling Broker Street"
                                                differences.Add(newDifference)
                                            End If
                                        End If

                                        If party.Address.city <> String.Empty Then
                                            If Not entCCMaster.RLT2CITY.Equals(party.Address.city, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT2CITY"
                                                newDifference.Name = "RLT2CITY"
                                                newDifference.NewValue = party.Address.city
                                                newDifference.CurrentValue = entCCMaster.RLT2CITY
                                                newDifference.Description = "Selling Broker City"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                        If party.Address.state <> String.Empty Then
                                            If Not entCCMaster.RLT2STATE.Equals(party.Address.state, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT2STATE"
                                                newDifference.Name = "RLT2STATE"
                                                newDifference.NewValue = party.Address.state
                                                newDifference.CurrentValue = entCCMaster.RLT2STATE
                                                newDifference.Description = "Selling Broker State"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                        If party.Address.zipcode <> String.Empty Then
                                            If Not entCCMaster.RLT2ZIP.Equals(party.Address.zipcode, StringComparison.OrdinalIgnoreCase) Then
                                                newDifference = New DataDifferences
                                                newDifference.Code = "RLT2ZIP"
                                                newDifference.Name = "RLT2ZIP"
                                                newDifference.NewValue = party.Address.zipcode
                                                newDifference.CurrentValue = entCCMaster.RLT2ZIP
                                                newDifference.Description = "Selling Broker Zip"
                                                differences.Add(newDifference)
                                            End If
                                        End If
                                    End If

                                    If party.email <> String.Empty Then
                                        If Not entCCMaster.RLT2EMAIL.Equals(party.email, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT2EMAIL"
                                            newDifference.Name = "RLT2EMAIL"
                                            newDifference.NewValue = party.email
                                            newDifference.CurrentValue = entCCMaster.RLT2EMAIL
                                            newDifference.Description = "Selling Broker Email"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' The selling broker's phones follow the listing broker rule,
                                    ' with RLT2PHONE1 and RLT2PHONE2 formatted onto entCCMaster
                                    ' before comparing.
                                    party.homephone = HelperFunctions.PhoneNumberFormat(party.homephone)

                                    If party.homephone <> String.Empty Then
                                        entCCMaster.RLT2PHONE1 = HelperFunctions.PhoneNumberFormat(entCCMaster.RLT2PHONE1)
                                        If Not entCCMaster.RLT2PHONE1.Equals(party.homephone, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT2PHONE1"
                                            newDifference.Name = "RLT2PHONE1"
                                            newDifference.NewValue = party.homephone
                                            newDifference.CurrentValue = entCCMaster.RLT2PHONE1
                                            newDifference.Description = "Selling Broker Phone 1"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    party.cellphone = HelperFunctions.PhoneNumberFormat(party.cellphone)

                                    If party.cellphone <> String.Empty Then
                                        entCCMaster.RLT2PHONE2 = HelperFunctions.PhoneNumberFormat(entCCMaster.RLT2PHONE2)
                                        If Not entCCMaster.RLT2PHONE2.Equals(party.cellphone, StringComparison.OrdinalIgnoreCase) Then
                                            newDifference = New DataDifferences
                                            newDifference.Code = "RLT2PHONE2"
                                            newDifference.Name = "RLT2PHONE2"
                                            newDifference.NewValue = party.cellphone
                                            newDifference.CurrentValue = entCCMaster.RLT2PHONE2
                                            newDifference.Description = "Selling Broker Phone 2"
                                            differences.Add(newDifference)
                                        End If
                                    End If

                                    ' Selling-broker commission notes are added as the party is
                                    ' reached, so they can sit between listing-broker notes in
                                    ' Notes.
                                    If party.agentPercentage <> 0 Then
                                        Notes.Add("Selling Broker Commission: " & party.agentPercentage)
                                    End If
                            End Select
                        Next
                    End If

                    ' Commission totals and seller closing costs are only offered as notes.
                    If myResponse.totalCommissionAmount <> 0 Then
                        ' totalCommissionAmount is tested only against 0, so a negative amount
                        ' still becomes a note.
                        Notes.Add("Total Commission Amount: " & myResponse.totalCommissionAmount)
                    End If
                    ' ClosingCostType True labels closingCostAmount as dollars, False as a
                    ' percentage. The amount itself is written without a unit, so the label is its
                    ' only unit.
                    If myResponse.paidClosingCost Then
                        If myResponse.ClosingCostType Then
                            ' The amount is joined as it is, with the culture's number formatting
                            ' and no rounding applied here.
                            Notes.Add("Seller's Closing Costs($): " & myResponse.closingCostAmount)
                        Else
                            ' Only the label differs between the two branches. The amount text is
                            ' the same in both.
                            Notes.Add("Seller's Closing Costs(%): " & myResponse.closingCostAmount)
                        End If
                    End If

                    ' The order's free-text notes are added as a single note, after the commission
                    ' and closing-cost lines.
                    If myResponse.notes <> String.Empty Then
                        ' The free text becomes a single entry even when it spans several lines.
                        ' The accept handler adds a line break only between entries.
                        Notes.Add(myResponse.notes)
                    End If

                    ' searcherCard and searcherName are set before this form loads. With a card,
                    ' searcher fields are compared only when searcherName is non-blank; a card
                    ' with a blank name compares nothing at all, not even the card's own fields.
                    ' Without a card, only the name is compared, and in that branch there is no
                    ' blank check.
                    If Not searcherCard Is Nothing Then
                        If searcherName <> String.Empty Then
                            ' A card with no quick code still has its other fields compared, since
                            ' each card field has its own test.
                            If searcherCard.MCARDCODE <> String.Empty Then
                                ' SRCHCODE on the file must not be Nothing, or .Equals throws as
                                ' with the other master fields.
                                If Not entCCMaster.SRCHCODE.Equals(searcherCard.MCARDCODE, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHCODE"
                                    newDifference.Name = "SRCHCODE"
                                    ' On accept, the quick code is stored in SRCHCODE through
                                    ' SetMasterField.
                                    newDifference.NewValue = searcherCard.MCARDCODE
                                    newDifference.CurrentValue = entCCMaster.SRCHCODE
                                    newDifference.Description = "Searcher Quick Code"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' No blank check here, because the enclosing test already requires a
                            ' non-blank searcherName.
                            If Not entCCMaster.SRCHNAME.Equals(searcherName, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SRCHNAME"
                                newDifference.Name = "SRCHNAME"
                                newDifference.NewValue = searcherName
                                newDifference.CurrentValue = entCCMaster.SRCHNAME
                                newDifference.Description = "Searcher Name"
                                differences.Add(newDifference)
                            End If

                            ' Each card field maps to the file's searcher field of the same role:
                            ' CARDSTRET1 to SRCHSTRET1, CARDSTRET2 to SRCHSTRET2, CARDCITY to
                            ' SRCHCITY, and so on, each under its own blank test.
                            If searcherCard.CARDSTRET1 <> String.Empty Then
                                If Not entCCMaster.SRCHSTRET1.Equals(searcherCard.CARDSTRET1, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHSTRET1"
                                    newDifference.Name = "SRCHSTRET1"
                                    newDifference.NewValue = searcherCard.CARDSTRET1
                                    newDifference.CurrentValue = entCCMaster.SRCHSTRET1
                                    newDifference.Description = "Searcher Street 1"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' The second street line is compared here, unlike the customer and
                            ' broker blocks, which carry only one street.
                            If searcherCard.CARDSTRET2 <> String.Empty Then
                                If Not entCCMaster.SRCHSTRET2.Equals(searcherCard.CARDSTRET2, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHSTRET2"
                                    newDifference.Name = "SRCHSTRET2"
                                    newDifference.NewValue = searcherCard.CARDSTRET2
                                    newDifference.CurrentValue = entCCMaster.SRCHSTRET2
                                    newDifference.Description = "Searcher Street 2"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' City, state, zip, contact, county and email from the card are
                            ' compared as sent, with no conversion.
                            If searcherCard.CARDCITY <> String.Empty Then
                                If Not entCCMaster.SRCHCITY.Equals(searcherCard.CARDCITY, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHCITY"
                                    newDifference.Name = "SRCHCITY"
                                    newDifference.NewValue = searcherCard.CARDCITY
                                    newDifference.CurrentValue = entCCMaster.SRCHCITY
                                    newDifference.Description = "Searcher City"
                                    differences.Add(newDifference)
                                End If
                            End If
                            If searcherCard.CARDSTATE <> String.Empty Then
                                If Not entCCMaster.SRCHSTATE.Equals(searcherCard.CARDSTATE, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHSTATE"
                                    newDifference.Name = "SRCHSTATE"
                                    newDifference.NewValue = searcherCard.CARDSTATE
                                    newDifference.CurrentValue = entCCMaster.SRCHSTATE
                                    newDifference.Description = "Searcher State"
                                    differences.Add(newDifference)
                                End If
                            End If
                            If searcherCard.CARDZIP <> String.Empty Then
                                If Not entCCMaster.SRCHZIP.Equals(searcherCard.CARDZIP, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHZIP"
                                    newDifference.Name = "SRCHZIP"
                                    newDifference.NewValue = searcherCard.CARDZIP
                                    newDifference.CurrentValue = entCCMaster.SRCHZIP
                                    newDifference.Description = "Searcher Zip"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' CARDCONTCT is compared with SRCHCONTCT only.
                            If searcherCard.CARDCONTCT <> String.Empty Then
                                If Not entCCMaster.SRCHCONTCT.Equals(searcherCard.CARDCONTCT, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHCONTCT"
                                    newDifference.Name = "SRCHCONTCT"
                                    newDifference.NewValue = searcherCard.CARDCONTCT
                                    newDifference.CurrentValue = entCCMaster.SRCHCONTCT
                                    newDifference.Description = "Searcher Contact"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' SRCHCOUNTY is filled from the card, not from the property county
                            ' compared at the end.
                            If searcherCard.CARDCOUNTY <> String.Empty Then
                                If Not entCCMaster.SRCHCOUNTY.Equals(searcherCard.CARDCOUNTY, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHCOUNTY"
                                    newDifference.Name = "SRCHCOUNTY"
                                    newDifference.NewValue = searcherCard.CARDCOUNTY
                                    newDifference.CurrentValue = entCCMaster.SRCHCOUNTY
                                    newDifference.Description = "Searcher County"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' Card email addresses that differ only in case give no row.
                            If searcherCard.CARDEMAIL <> String.Empty Then
                                If Not entCCMaster.SRCHEMAIL.Equals(searcherCard.CARDEMAIL, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHEMAIL"
                                    newDifference.Name = "SRCHEMAIL"
                                    newDifference.NewValue = searcherCard.CARDEMAIL
                                    newDifference.CurrentValue = entCCMaster.SRCHEMAIL
                                    newDifference.Description = "Searcher Email"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' The card's fax is formatted and written back onto the card before
                            ' the blank test. SRCHFAX is formatted onto entCCMaster before
                            ' comparing, as with the other phones.
                            searcherCard.CARDFAX = HelperFunctions.PhoneNumberFormat(searcherCard.CARDFAX)
                            If searcherCard.CARDFAX <> String.Empty Then
                                ' The stored fax is formatted only when the card has one, so a
                                ' file fax is left as stored when the card's fax is blank.
                                entCCMaster.SRCHFAX = HelperFunctions.PhoneNumberFormat(entCCMaster.SRCHFAX)
                                If Not entCCMaster.SRCHFAX.Equals(searcherCard.CARDFAX, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHFAX"
                                    newDifference.Name = "SRCHFAX"
                                    ' NewValue is the formatted card fax, and that is what SRCHFAX
                                    ' holds after accepting.
                                    newDifference.NewValue = searcherCard.CARDFAX
                                    newDifference.CurrentValue = entCCMaster.SRCHFAX
                                    newDifference.Description = "Searcher Fax Number"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' The card phones follow the fax rule: each side is formatted and
                            ' written back onto its own object before comparing.
                            searcherCard.CARDPHONE1 = HelperFunctions.PhoneNumberFormat(searcherCard.CARDPHONE1)
                            ' The blank test follows the formatting, as for the fax.
                            If searcherCard.CARDPHONE1 <> String.Empty Then
                                entCCMaster.SRCHPHONE1 = HelperFunctions.PhoneNumberFormat(entCCMaster.SRCHPHONE1)
                                If Not entCCMaster.SRCHPHONE1.Equals(searcherCard.CARDPHONE1, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHPHONE1"
                                    newDifference.Name = "SRCHPHONE1"
                                    newDifference.NewValue = searcherCard.CARDPHONE1
                                    newDifference.CurrentValue = entCCMaster.SRCHPHONE1
                                    newDifference.Description = "Searcher Phone 1"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' The second card phone is handled on its own, so a card with only a
                            ' phone 2 still compares SRCHPHONE2.
                            searcherCard.CARDPHONE2 = HelperFunctions.PhoneNumberFormat(searcherCard.CARDPHONE2)
                            If searcherCard.CARDPHONE2 <> String.Empty Then
                                entCCMaster.SRCHPHONE2 = HelperFunctions.PhoneNumberFormat(entCCMaster.SRCHPHONE2)
                                If Not entCCMaster.SRCHPHONE2.Equals(searcherCard.CARDPHONE2, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHPHONE2"
                                    newDifference.Name = "SRCHPHONE2"
                                    newDifference.NewValue = searcherCard.CARDPHONE2
                                    newDifference.CurrentValue = entCCMaster.SRCHPHONE2
                                    newDifference.Description = "Searcher Phone 2"
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' Extensions are compared as plain text, without formatting.
                            If searcherCard.CARDPHEXT1 <> String.Empty Then
                                If Not entCCMaster.SRCHPHEXT1.Equals(searcherCard.CARDPHEXT1, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHPHEXT1"
                                    newDifference.Name = "SRCHPHEXT1"
                                    newDifference.NewValue = searcherCard.CARDPHEXT1
                                    newDifference.CurrentValue = entCCMaster.SRCHPHEXT1
                                    newDifference.Description = "Searcher Phone 1 Ext."
                                    differences.Add(newDifference)
                                End If
                            End If

                            ' Each extension has its own blank test, independent of whether its
                            ' phone was compared.
                            If searcherCard.CARDPHEXT2 <> String.Empty Then
                                If Not entCCMaster.SRCHPHEXT2.Equals(searcherCard.CARDPHEXT2, StringComparison.OrdinalIgnoreCase) Then
                                    newDifference = New DataDifferences
                                    newDifference.Code = "SRCHPHEXT2"
                                    newDifference.Name = "SRCHPHEXT2"
                                    newDifference.NewValue = searcherCard.CARDPHEXT2
                                    newDifference.CurrentValue = entCCMaster.SRCHPHEXT2
                                    newDifference.Description = "Searcher Phone 2 Ext."
                                    differences.Add(newDifference)
                                End If
                            End If
                        End If
                    Else
                        ' No blank check in this branch. When searcherName is blank and SRCHNAME
                        ' is not, the searcher name is listed as changing to blank.
                        If Not entCCMaster.SRCHNAME.Equals(searcherName, StringComparison.OrdinalIgnoreCase) Then
                            ' In this branch the stored SRCHNAME is still compared with .Equals,
                            ' so it must not be Nothing.
                            newDifference = New DataDifferences
                            newDifference.Code = "SRCHNAME"
                            newDifference.Name = "SRCHNAME"
                            ' NewValue may be empty text here, and accepting the row then stores
                            ' that empty text in SRCHNAME.
                            newDifference.NewValue = searcherName
                            newDifference.CurrentValue = entCCMaster.SRCHNAME
                            newDifference.Description = "Searcher Name"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The stored buyers ("B") and sellers ("S") of this file are read once and
                    ' matched to the incoming ones by BSORDER.
                    Dim bsInfOs2 As List(Of BSINFO) = bsInfoDAL1.GetRecord(fileNo, "B")
                    Dim corps2 As List(Of BSCORP) = corpInfoDAL.GetRecord(fileNo, "B")

                    ' When the file has no stored sellers, every incoming seller is matched
                    ' against a freshly initialized record below.
                    Dim bsInfOs3 As List(Of BSINFO) = bsInfoDAL1.GetRecord(fileNo, "S")
                    Dim corps3 As List(Of BSCORP) = corpInfoDAL.GetRecord(fileNo, "S")

                    ' This runs after the parties loop, so buyers holds every named Borrower and
                    ' CoBorrower in the order they were sent.
                    For Each buyer As BSINFO In buyers
                        ' SingleOrDefault throws when the file holds two buyers with the same
                        ' BSORDER, which ends the load in the Catch. When no stored buyer has this
                        ' order, a freshly initialized record is compared instead, so every
                        ' non-blank incoming field shows as a change from its initialized value.
                        Dim buyer1 As BSINFO = (From b As BSINFO In bsInfOs2 Where b.BSORDER = buyer.BSORDER Select b).SingleOrDefault
                        ' The initialized record is used only for this comparison. It is not added
                        ' to bsInfOs2 and is not saved; on accept, the handler makes its own
                        ' record through GetRecord or Initialize_Field_Values.
                        If buyer1 Is Nothing Then
                            buyer1 = bsInfoDAL1.Initialize_Field_Values
                            ' BSORDER and BSFLAG are set for consistency with the incoming buyer.
                            ' The comparisons below read only buyer.BSORDER.
                            buyer1.BSORDER = buyer.BSORDER
                            buyer1.BSFLAG = "B"
                        End If

                        ' Each field is compared only when the incoming value is non-blank, so an
                        ' empty incoming field never offers to clear the stored one.
                        If Not buyer.BSNAME = String.Empty Then
                            ' The stored BSNAME, like every stored buyer field compared with
                            ' .Equals, must not be Nothing, or the Catch ends the load.
                            If Not buyer1.BSNAME.Equals(buyer.BSNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                ' Code and Name are the field name with B for buyer or S for
                                ' seller in front and BSORDER appended. BSNAME of buyer 1 gives
                                ' "BBSNAME1". A field name that itself ends in a digit runs
                                ' straight into the order: BSPHONE2 of seller 2 gives
                                ' "SBSPHONE22", and BSEMAIL1 of buyer 2 gives "BBSEMAIL12".
                                newDifference.Code = "BBSNAME" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSNAME" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSNAME
                                ' CurrentValue reads buyer1, so a buyer with no stored record
                                ' shows whatever Initialize_Field_Values put in each field.
                                newDifference.CurrentValue = buyer1.BSNAME
                                ' The description sets where the row lands in the grid, which is
                                ' sorted by Description, so all rows of one buyer stay together.
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Full Name"
                                ' These rows reach the accept handler as buyer codes. It copies
                                ' the value of the same-named BSINFO property from the incoming
                                ' buyer, not the grid text.
                                differences.Add(newDifference)
                            End If
                        End If

                        ' Letter case alone never produces a name row. Any other difference in the
                        ' text does, even a single extra space.
                        If Not buyer.BSFIRST = String.Empty Then
                            If Not buyer1.BSFIRST.Equals(buyer.BSFIRST, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSFIRST" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSFIRST" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSFIRST
                                newDifference.CurrentValue = buyer1.BSFIRST
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " First Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' A middle name that was not sent stays as initialized and passes the
                        ' blank test only if that value is empty.
                        If Not buyer.BSMIDDLE = String.Empty Then
                            If Not buyer1.BSMIDDLE.Equals(buyer.BSMIDDLE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSMIDDLE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSMIDDLE" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSMIDDLE
                                newDifference.CurrentValue = buyer1.BSMIDDLE
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Middle Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' Accepting the last name alone changes only BSLASTNAME. BSNAME and the
                        ' other name parts keep their stored values unless their own rows are
                        ' ticked too.
                        If Not buyer.BSLASTNAME = String.Empty Then
                            If Not buyer1.BSLASTNAME.Equals(buyer.BSLASTNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSLASTNAME" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSLASTNAME" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSLASTNAME
                                newDifference.CurrentValue = buyer1.BSLASTNAME
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Last Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' Each address row can be accepted separately, so a stored address can end
                        ' up mixing old and new parts.
                        If Not buyer.BSSTREET = String.Empty Then
                            If Not buyer1.BSSTREET.Equals(buyer.BSSTREET, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSTREET" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSTREET" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSTREET
                                newDifference.CurrentValue = buyer1.BSSTREET
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Street"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not buyer.BSCITY = String.Empty Then
                            If Not buyer1.BSCITY.Equals(buyer.BSCITY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSCITY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSCITY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSCITY
                                newDifference.CurrentValue = buyer1.BSCITY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " City"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' The buyer state is compared in the form the order sent it, so a stored
                        ' state kept in another form is listed as a change.
                        If Not buyer.BSSTATE = String.Empty Then
                            If Not buyer1.BSSTATE.Equals(buyer.BSSTATE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSTATE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSTATE" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSTATE
                                newDifference.CurrentValue = buyer1.BSSTATE
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " State"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' The zip code is compared as plain text, as for the property and customer
                        ' zips.
                        If Not buyer.BSZIP = String.Empty Then
                            If Not buyer1.BSZIP.Equals(buyer.BSZIP, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSZIP" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSZIP" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSZIP
                                newDifference.CurrentValue = buyer1.BSZIP
                                newDifference.Description = "Buyer " & buyer.BSORDER.ToString & " Zip"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' For code "BBSEMAIL12", the accept handler tries every BSINFO property
                        ' name that follows the first letter and leaves only digits after it. It
                        ' prefers the longest match, so BSEMAIL1 with order 2 wins.
                        If Not buyer.BSEMAIL1 = String.Empty Then
                            If Not buyer1.BSEMAIL1.Equals(buyer.BSEMAIL1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSEMAIL1" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSEMAIL1" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSEMAIL1
                                newDifference.CurrentValue = buyer1.BSEMAIL1
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Email"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' The SSN is compared and shown as sent, without formatting, so the same
                        ' number with and without separators counts as a difference.
                        If Not buyer.BSSSNTAXID = String.Empty Then
                            ' SSNs are text throughout, and accepting the row copies the incoming
                            ' text exactly.
                            If Not buyer1.BSSSNTAXID.Equals(buyer.BSSSNTAXID, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSSNTAXID" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSSNTAXID" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSSNTAXID
                                newDifference.CurrentValue = buyer1.BSSSNTAXID
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " SSN"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' On this path the incoming phone was already formatted in the parties
                        ' loop, so both sides are in the formatter's layout when compared.
                        If Not buyer.BSPHONE1 = String.Empty Then
                            ' The stored phone is formatted before comparison, so punctuation
                            ' alone never counts as a change. The incoming one was formatted when
                            ' the party was read. The formatted value is written onto buyer1,
                            ' which is either the stored record or the freshly initialized one.
                            buyer1.BSPHONE1 = HelperFunctions.PhoneNumberFormat(buyer1.BSPHONE1)
                            ' A stored phone that formats to the same text as the incoming one
                            ' gives no row, even if it was stored with different punctuation.
                            If Not buyer1.BSPHONE1.Equals(buyer.BSPHONE1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE1" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE1" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE1
                                ' Because of the write-back, the grid shows the stored number
                                ' already formatted, in the same layout as the new one.
                                newDifference.CurrentValue = buyer1.BSPHONE1
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 1"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' The phone types are compared separately from the numbers, so a number
                        ' that moves from Home to Cell shows as a type change even when the number
                        ' itself matches.
                        If Not buyer.BSPHONE1TY = String.Empty Then
                            If Not buyer1.BSPHONE1TY.Equals(buyer.BSPHONE1TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE1TY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE1TY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE1TY
                                newDifference.CurrentValue = buyer1.BSPHONE1TY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 1 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' On this path BSPHONE2 is set only when both a home and a cell phone were
                        ' sent, so this check runs only in that case.
                        If Not buyer.BSPHONE2 = String.Empty Then
                            buyer1.BSPHONE2 = HelperFunctions.PhoneNumberFormat(buyer1.BSPHONE2)
                            If Not buyer1.BSPHONE2.Equals(buyer.BSPHONE2, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE2" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE2" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE2
                                newDifference.CurrentValue = buyer1.BSPHONE2
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 2"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' Like BSPHONE1TY, the phone 2 type is compared with its own row and can
                        ' be accepted apart from the number.
                        If Not buyer.BSPHONE2TY = String.Empty Then
                            If Not buyer1.BSPHONE2TY.Equals(buyer.BSPHONE2TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE2TY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE2TY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE2TY
                                newDifference.CurrentValue = buyer1.BSPHONE2TY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 2 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' The BSTYPE codes are compared and then shown as Man, Woman or
                        ' Corporation. A code other than M, W or C leaves that side of the row
                        ' unassigned.
                        If Not buyer.BSTYPE = String.Empty Then
                            If Not buyer1.BSTYPE.Equals(buyer.BSTYPE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSTYPE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSTYPE" + buyer.BSORDER.ToString
                                ' The party loop sets only upper-case M, W or C, so on this path
                                ' every incoming type maps to a label here.
                                Select Case buyer.BSTYPE
                                    Case Is = "M"
                                        newDifference.NewValue = "Man"
                                    Case Is = "W"
                                        newDifference.NewValue = "Woman"
                                    Case Is = "C"
                                        newDifference.NewValue = "Corporation"
                                End Select

                                ' The stored type is mapped the same way. A blank stored type
                                ' leaves CurrentValue unassigned.
                                Select Case buyer1.BSTYPE
                                    ' The stored type is matched with exact case, so a stored
                                    ' lower-case code leaves CurrentValue unassigned even though
                                    ' the case-insensitive test above has already treated it as
                                    ' equal or different.
                                    Case Is = "M"
                                        newDifference.CurrentValue = "Man"
                                    Case Is = "W"
                                        newDifference.CurrentValue = "Woman"
                                    Case Is = "C"
                                        newDifference.CurrentValue = "Corporation"
                                End Select

                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Type"

                                ' Accepting a type row copies the incoming code M, W or C from the
                                ' buyers list, not the label shown in the grid.
                                differences.Add(newDifference)
                            End If
                        End If
                    Next

                    ' Sellers go through the same comparisons as buyers, with the "S" prefix and
                    ' "Seller" descriptions. A duplicate stored BSORDER makes SingleOrDefault
                    ' throw here as well.
                    For Each seller As BSINFO In sellers
                        ' bsInfOs3 was read with flag S, so a seller is never matched against a
                        ' buyer of the same order.
                        Dim seller1 As BSINFO = (From s As BSINFO In bsInfOs3 Where s.BSORDER = seller.BSORDER Select s).SingleOrDefault
                        If seller1 Is Nothing Then
                            ' As for buyers, a seller with no stored record is compared against an
                            ' initialized record that is never saved from here.
                            seller1 = bsInfoDAL1.Initialize_Field_Values
                            seller1.BSORDER = seller.BSORDER
                            seller1.BSFLAG = "S"
                        End If

                        If Not seller.BSNAME = String.Empty Then
                            ' Seller rows use the buyer layout. In the sorted grid, all "Buyer …"
                            ' rows come before them, and "Searcher …" rows sort before "Seller …"
                            ' rows because "Sea" precedes "Sel".
                            If Not seller1.BSNAME.Equals(seller.BSNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSNAME" + seller.BSORDER.ToString
                                newDifference.Name = "SBSNAME" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSNAME
                                newDifference.CurrentValue = seller1.BSNAME
                                ' "Seller 1 …" rows all sort before "Seller 2 …" rows, because the
                                ' order digit comes right after "Seller ".
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Full Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSFIRST = String.Empty Then
                            If Not seller1.BSFIRST.Equals(seller.BSFIRST, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSFIRST" + seller.BSORDER.ToString
                                newDifference.Name = "SBSFIRST" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSFIRST
                                newDifference.CurrentValue = seller1.BSFIRST
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " First Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSMIDDLE = String.Empty Then
                            If Not seller1.BSMIDDLE.Equals(seller.BSMIDDLE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSMIDDLE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSMIDDLE" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSMIDDLE
                                newDifference.CurrentValue = seller1.BSMIDDLE
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Middle Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSLASTNAME = String.Empty Then
                            If Not seller1.BSLASTNAME.Equals(seller.BSLASTNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSLASTNAME" + seller.BSORDER.ToString
                                newDifference.Name = "SBSLASTNAME" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSLASTNAME
                                newDifference.CurrentValue = seller1.BSLASTNAME
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Last Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSSTREET = String.Empty Then
                            If Not seller1.BSSTREET.Equals(seller.BSSTREET, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSTREET" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSTREET" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSTREET
                                newDifference.CurrentValue = seller1.BSSTREET
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Street"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSCITY = String.Empty Then
                            If Not seller1.BSCITY.Equals(seller.BSCITY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSCITY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSCITY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSCITY
                                newDifference.CurrentValue = seller1.BSCITY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " City"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' Seller states, like buyer states, are compared in the form the order
                        ' sent.
                        If Not seller.BSSTATE = String.Empty Then
                            If Not seller1.BSSTATE.Equals(seller.BSSTATE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSTATE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSTATE" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSTATE
                                newDifference.CurrentValue = seller1.BSSTATE
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " State"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSZIP = String.Empty Then
                            If Not seller1.BSZIP.Equals(seller.BSZIP, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSZIP" + seller.BSORDER.ToString
                                newDifference.Name = "SBSZIP" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSZIP
                                newDifference.CurrentValue = seller1.BSZIP
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Zip"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSEMAIL1 = String.Empty Then
                            If Not seller1.BSEMAIL1.Equals(seller.BSEMAIL1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSEMAIL1" + seller.BSORDER.ToString
                                newDifference.Name = "SBSEMAIL1" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSEMAIL1
                                newDifference.CurrentValue = seller1.BSEMAIL1
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Email"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' The seller SSN is compared as sent, with no formatting on either side.
                        If Not seller.BSSSNTAXID = String.Empty Then
                            If Not seller1.BSSSNTAXID.Equals(seller.BSSSNTAXID, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSSNTAXID" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSSNTAXID" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSSNTAXID
                                newDifference.CurrentValue = seller1.BSSSNTAXID
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " SSN"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSPHONE1 = String.Empty Then
                            ' The formatted number is written onto seller1. The accept handler
                            ' reads the stored seller again through GetRecord before saving, so
                            ' this copy serves only the comparison.
                            seller1.BSPHONE1 = HelperFunctions.PhoneNumberFormat(seller1.BSPHONE1)
                            If Not seller1.BSPHONE1.Equals(seller.BSPHONE1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE1" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE1" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE1
                                newDifference.CurrentValue = seller1.BSPHONE1
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 1"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSPHONE1TY = String.Empty Then
                            If Not seller1.BSPHONE1TY.Equals(seller.BSPHONE1TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE1TY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE1TY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE1TY
                                newDifference.CurrentValue = seller1.BSPHONE1TY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 1 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' BSPHONE2 exists on this path only when both phones were sent, as for
                        ' buyers.
                        If Not seller.BSPHONE2 = String.Empty Then
                            seller1.BSPHONE2 = HelperFunctions.PhoneNumberFormat(seller1.BSPHONE2)
                            If Not seller1.BSPHONE2.Equals(seller.BSPHONE2, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE2" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE2" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE2
                                newDifference.CurrentValue = seller1.BSPHONE2
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 2"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSPHONE2TY = String.Empty Then
                            If Not seller1.BSPHONE2TY.Equals(seller.BSPHONE2TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE2TY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE2TY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE2TY
                                newDifference.CurrentValue = seller1.BSPHONE2TY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 2 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' The seller type is compared as a code, and the labels are chosen below.
                        If Not seller.BSTYPE = String.Empty Then
                            If Not seller1.BSTYPE.Equals(seller.BSTYPE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSTYPE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSTYPE" + seller.BSORDER.ToString
                                Select Case seller.BSTYPE
                                    Case Is = "M"
                                        newDifference.NewValue = "Man"
                                    Case Is = "W"
                                        newDifference.NewValue = "Woman"
                                    Case Is = "C"
                                        newDifference.NewValue = "Corporation"
                                End Select

                                ' A stored type outside M, W and C leaves CurrentValue unassigned,
                                ' so the grid shows no current label.
                                Select Case seller1.BSTYPE
                                    Case Is = "M"
                                        newDifference.CurrentValue = "Man"
                                    Case Is = "W"
                                        newDifference.CurrentValue = "Woman"
                                    Case Is = "C"
                                        newDifference.CurrentValue = "Corporation"
                                End Select

                                ' Accepting a seller type row copies the incoming code from
                                ' sellers, not the label.
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Type"

                                differences.Add(newDifference)
                            End If
                        End If
                    Next

                    ' Only property 1 of the file is compared, and the record is kept in curProp.
                    ' Its fields are read with .Equals, so the record and its string fields must
                    ' not be Nothing; if they are, the load ends in the Catch.
                    curProp = propDAL1.GetRecord(fileNo, 1)

                    ' The non-blank rule applies here too. When propertyAddress was absent,
                    ' curProp1 only holds what Initialize_Field_Values set.
                    If curProp1.PROPSTREET <> String.Empty Then
                        ' The accept handler writes ticked property rows onto this same curProp
                        ' object with CallByName and saves it with PropertyDAL.UpdateRecord. The
                        ' load must therefore set curProp before any property row can be accepted.
                        If Not curProp.PROPSTREET.Equals(curProp1.PROPSTREET, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPSTREET"
                            newDifference.Name = "PROPSTREET"
                            newDifference.NewValue = curProp1.PROPSTREET
                            newDifference.CurrentValue = curProp.PROPSTREET
                            newDifference.Description = "Property 1 Street"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' Each property field is compared on its own, so accepting only some of them
                    ' updates only those fields of property 1.
                    If curProp1.PROPCITY <> String.Empty Then
                        If Not curProp.PROPCITY.Equals(curProp1.PROPCITY, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPCITY"
                            newDifference.Name = "PROPCITY"
                            newDifference.NewValue = curProp1.PROPCITY
                            newDifference.CurrentValue = curProp.PROPCITY
                            newDifference.Description = "Property 1 City"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' On the order path, curProp1.PROPSTATE holds the StateInitialsToName result,
                    ' so a stored state in any other form counts as a change.
                    If curProp1.PROPSTATE <> String.Empty Then
                        If Not curProp.PROPSTATE.Equals(curProp1.PROPSTATE, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPSTATE"
                            newDifference.Name = "PROPSTATE"
                            newDifference.NewValue = curProp1.PROPSTATE
                            newDifference.CurrentValue = curProp.PROPSTATE
                            newDifference.Description = "Property 1 State"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The property zip is compared as plain text, as elsewhere.
                    If curProp1.PROPZIP <> String.Empty Then
                        If Not curProp.PROPZIP.Equals(curProp1.PROPZIP, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPZIP"
                            newDifference.Name = "PROPZIP"
                            newDifference.NewValue = curProp1.PROPZIP
                            newDifference.CurrentValue = curProp.PROPZIP
                            newDifference.Description = "Property 1 Zip"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The short legal description is compared as one string, so any change in
                    ' wording or spacing lists it.
                    If curProp1.SHORTLEGAL <> String.Empty Then
                        If Not curProp.SHORTLEGAL.Equals(curProp1.SHORTLEGAL, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "SHORTLEGAL"
                            newDifference.Name = "SHORTLEGAL"
                            newDifference.NewValue = curProp1.SHORTLEGAL
                            newDifference.CurrentValue = curProp.SHORTLEGAL
                            newDifference.Description = "Property 1 Short Legal"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' PARCELID is compared as text, so punctuation differences count.
                    If curProp1.PARCELID <> String.Empty Then
                        If Not curProp.PARCELID.Equals(curProp1.PARCELID, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PARCELID"
                            newDifference.Name = "PARCELID"
                            newDifference.NewValue = curProp1.PARCELID
                            newDifference.CurrentValue = curProp.PARCELID
                            newDifference.Description = "Property 1 Parcel Id"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' PROPCOUNTY is the last property check. Its code is one of the seven the
                    ' accept handler routes to curProp.
                    If curProp1.PROPCOUNTY <> String.Empty Then
                        If Not curProp.PROPCOUNTY.Equals(curProp1.PROPCOUNTY, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPCOUNTY"
                            newDifference.Name = "PROPCOUNTY"
                            newDifference.NewValue = curProp1.PROPCOUNTY
                            newDifference.CurrentValue = curProp.PROPCOUNTY
                            newDifference.Description = "Property 1 County"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' nameType 0 to 9 map to a fixed TYPE label, and any other nameType is
                    ' skipped. Each case reads cItem.address directly, so the address must not be
                    ' Nothing; if it is, the load ends in the Catch.
                    If Not myResponse.criticalItemsList Is Nothing Then
                        ' Items are mapped in the order received. Two items with the same nameType
                        ' become two entries with the same TYPE.
                        For Each cItem As CriticalItems In myResponse.criticalItemsList
                            ' Each case builds a new CRITITEM and fills only TYPE, NAMEADDRX and
                            ' NOTES. The blocks differ only in the TYPE label.
                            Select Case cItem.nameType
                                Case Is = 0
                                    'assumption package

                                    Dim newItem As CRITITEM = New CRITITEM
                                    ' On accept, the whole CritItems list goes to
                                    ' CritItemsDAL.UpdateRecord when the required-items box is On
                                    ' and the list is not empty.
                                    newItem.TYPE = "Assumption Package"
                                    ' NAMEADDRX is three lines: the name, the street, then city, a
                                    ' comma and space, state, two spaces and zip. VB's & turns
                                    ' Nothing into empty text, so an item with no street or city
                                    ' still has both line breaks and the ", ".
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    ' The item notes are copied as sent, Nothing included.
                                    newItem.NOTES = cItem.notes
                                    ' Items are not compared with the file's stored items. Every
                                    ' mapped item is collected, and the checkbox rules below
                                    ' decide whether they are saved.
                                    CritItems.Add(newItem)

                                Case Is = 1
                                    'flood insurance

                                    Dim newItem As CRITITEM = New CRITITEM
                                    newItem.TYPE = "Flood Insurance"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 2
                                    'hazard insurance

                                    Dim newItem As CRITITEM = New CRITITEM
                                    newItem.TYPE = "Hazard Insurance"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 3
                                    'hoa letter

                                    Dim newItem As CRITITEM = New CRITITEM
                                    newItem.TYPE = "HOA Letter"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 4
                                    'payoff 1

                                    Dim newItem As CRITITEM = New CRITITEM
                                    ' The number in "Payoff 1" and "Payoff 2" comes from nameType
                                    ' 4 or 5, not from how many payoff items arrive.
                                    newItem.TYPE = "Payoff 1"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 5
                                    'payoff 2

                                    Dim newItem As CRITITEM = New CRITITEM
                                    ' Two items with nameType 5 both become "Payoff 2".
                                    newItem.TYPE = "Payoff 2"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 6
                                    'pest inspection

                                    Dim newItem As CRITITEM = New CRITITEM
                                    newItem.TYPE = "Pest Inspection"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 7
                                    'search request

                                    Dim newItem As CRITITEM = New CRITITEM
                                    ' Search Request and Survey Request are separate labels, taken
                                    ' from nameType 7 and 8.
                                    newItem.TYPE = "Search Request"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 8
                                    'survey request

                                    Dim newItem As CRITITEM = New CRITITEM
                                    newItem.TYPE = "Survey Request"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)

                                Case Is = 9
                                    'home warranty

                                    Dim newItem As CRITITEM = New CRITITEM
                                    ' nameType 9 is the last mapped value. A 10 or above, or a
                                    ' negative value, adds nothing.
                                    newItem.TYPE = "Home Warranty"
                                    newItem.NAMEADDRX = cItem.name & vbNewLine & cItem.address.street & vbNewLine & cItem.address.city & ", " & cItem.address.state & "  " & cItem.address.zipcode
                                    newItem.NOTES = cItem.notes
                                    CritItems.Add(newItem)
                            End Select
                        Next
                    End If

                    ' The three checkbox blocks below all follow one table. If the file already
                    ' has such records, the box starts unchecked, and it is also disabled when the
                    ' order brings none. If the file has none, the box starts checked when the
                    ' order brings some, and unchecked and disabled when it brings none.
                    Dim existMtgDAL As New ExistMtgDAL(dataPath, dbEngine)
                    ' ExistMtgs holds one entry per named lender from the parties loop.
                    Dim existMtgs2 As List(Of EXISTMTG) = existMtgDAL.GetExistMtg(fileNo)
                    ' Only the count of the stored mortgages is used. Their contents are not
                    ' compared with ExistMtgs, so a file whose mortgages match the incoming
                    ' lenders still starts with the box unchecked.
                    If existMtgs2.Count <> 0 Then
                        ' With the box Off, the accept handler does not add ExistMtgs unless the
                        ' user ticks it. When ticked, the list goes to AddNewRecords.
                        uxExistingMortgagesCheckBox.ToggleState = Enumerations.ToggleState.Off
                        If ExistMtgs.Count = 0 Then
                            ' A disabled box keeps the Off state set just above, so the accept
                            ' handler's On test fails and nothing is added.
                            uxExistingMortgagesCheckBox.Enabled = False
                        End If
                    Else
                        If ExistMtgs.Count <> 0 Then
                            ' The box starts On only when the file has no mortgages and the order
                            ' brings at least one named lender.
                            uxExistingMortgagesCheckBox.ToggleState = Enumerations.ToggleState.On
                        Else
                            uxExistingMortgagesCheckBox.ToggleState = Enumerations.ToggleState.Off
                            ' With neither stored nor incoming mortgages, the box is both Off and
                            ' disabled, and the accept handler's count test would skip the list
                            ' anyway.
                            uxExistingMortgagesCheckBox.Enabled = False
                        End If
                    End If

                    ' CritItems holds the items mapped from criticalItemsList.
                    Dim critItemDAL As New CritItemsDAL(dataPath, dbEngine)
                    ' Only the count of the stored items is used, and stored and incoming items
                    ' are never compared.
                    Dim critItems2 As List(Of ccLink.CRITITEM) = critItemDAL.GetRecord(fileNo)
                    If critItems2.Count <> 0 Then
                        ' With the box Off, the accept handler leaves the stored items untouched
                        ' unless the user ticks it.
                        uxRequiredItemsCheckBox.ToggleState = Enumerations.ToggleState.Off
                        If CritItems.Count = 0 Then
                            uxRequiredItemsCheckBox.Enabled = False
                        End If
                    Else
                        If CritItems.Count <> 0 Then
                            ' The box starts On only for a file with no stored required items and
                            ' at least one mapped item.
                            uxRequiredItemsCheckBox.ToggleState = Enumerations.ToggleState.On
                        Else
                            uxRequiredItemsCheckBox.ToggleState = Enumerations.ToggleState.Off
                            uxRequiredItemsCheckBox.Enabled = False
                        End If
                    End If

                    ' Notes holds the property-owner, commission, closing-cost and free-text notes
                    ' gathered above.
                    Dim notesDAL As New FileNotesDAL(dataPath, dbEngine)
                    ' Only the count of the stored notes is used. Incoming notes are never checked
                    ' against existing note text.
                    Dim notes2 As List(Of FILENOTE) = notesDAL.GetRecord(fileNo)
                    If notes2.Count <> 0 Then
                        ' For a file that already has notes, the new note is added only if the
                        ' user ticks the box. It is then saved as one more FILENOTE, not merged
                        ' into an existing one.
                        uxNotesCheckBox.ToggleState = Enumerations.ToggleState.Off
                        If Notes.Count = 0 Then
                            uxNotesCheckBox.Enabled = False
                        End If
                    Else
                        If Notes.Count <> 0 Then
                            ' A file with no notes starts with the box On, so accepting adds the
                            ' joined note unless the user unticks it.
                            uxNotesCheckBox.ToggleState = Enumerations.ToggleState.On
                        Else
                            uxNotesCheckBox.ToggleState = Enumerations.ToggleState.Off
                            uxNotesCheckBox.Enabled = False
                        End If
                    End If
                ElseIf Not UpdateDifferences Is Nothing Then
                    ' These DAL objects are declared again because the ones in the order branch
                    ' are not in scope here.
                    Dim propDAL1 As New PropertyDAL(dataPath, dbEngine)
                    Dim curProp1 As [PROPERTY] = propDAL1.Initialize_Field_Values
                    ' This path gathers no notes, required items, mortgages or corporation
                    ' records. Notes, CritItems, ExistMtgs, buyersCorp and sellersCorp are left as
                    ' they were, and the checkboxes keep their designer state.
                    Dim bsInfoDAL1 As New BsInfoDAL(dataPath, dbEngine)
                    Dim corpInfoDAL As New BsCorpDAL(dataPath, dbEngine)

                    ' No blank check on this path. A blank or Nothing LendName against a stored
                    ' lender name is listed as a change. String.Equals returns False for a Nothing
                    ' argument rather than throwing.
                    If Not entCCMaster.LENDNAME.Equals(UpdateDifferences.LendName, StringComparison.OrdinalIgnoreCase) Then
                        newDifference = New DataDifferences
                        newDifference.Code = "LENDNAME"
                        newDifference.Name = "LENDNAME"
                        ' NewValue is the update's LendName as it stands, and accepting the row
                        ' stores it in LENDNAME through SetMasterField.
                        newDifference.NewValue = UpdateDifferences.LendName
                        newDifference.CurrentValue = entCCMaster.LENDNAME
                        newDifference.Description = "Lender Name"
                        differences.Add(newDifference)
                    End If

                    ' A purchase price of 0 is treated as not sent. SALESPRICE is defaulted only
                    ' inside that check, while LOANAMOUNT below is defaulted in every case. Either
                    ' way the 0 is written onto entCCMaster.
                    Dim tmpDecimal As Decimal = 0
                    ' No text parsing takes place here. PurchasePrice is converted by plain
                    ' assignment to a Decimal.
                    tmpDecimal = UpdateDifferences.PurchasePrice

                    ' For example, PurchasePrice 250000 with a stored SALESPRICE of Nothing turns
                    ' the stored price into 0, shown as ".00", and the row offers "250,000.00".
                    If tmpDecimal <> 0 Then
                        ' This default is written only when a non-zero price was sent, unlike
                        ' LOANAMOUNT below.
                        If entCCMaster.SALESPRICE Is Nothing Then
                            entCCMaster.SALESPRICE = 0
                        End If

                        ' This uses the same two-decimal text comparison as the order path. For
                        ' example, 250000 and a stored 250000.004 both give "250,000.00" and
                        ' match.
                        If Not entCCMaster.SALESPRICE.Value.ToString("###,###,###.00").Equals(tmpDecimal.ToString("###,###,###.00"), StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "SALESPRICE"
                            newDifference.Name = "SALESPRICE"
                            newDifference.NewValue = tmpDecimal.ToString("###,###,###.00")
                            newDifference.CurrentValue = entCCMaster.SALESPRICE.Value.ToString("###,###,###.00")
                            newDifference.Description = "Sales Price"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' LOANAMOUNT is defaulted before the incoming amount is looked at, so a file
                    ' whose loan amount was Nothing gets 0 on entCCMaster on every load through
                    ' this path.
                    If entCCMaster.LOANAMOUNT Is Nothing Then
                        entCCMaster.LOANAMOUNT = 0
                    End If

                    ' Declared by inference from 0, so tmp1Int is an Integer.
                    Dim tmp1Int = 0
                    ' CType to Integer rounds any fraction to the nearest whole number, halves to
                    ' even, and throws beyond Integer range, which ends the load in the Catch. A
                    ' result of 0 counts as not sent.
                    tmp1Int = CType(UpdateDifferences.LoanAmount, Integer)

                    ' For example, LoanAmount 200000.5 rounds half to even to 200000 and gives
                    ' "200,000.00". A stored 200000.50 shows "200,000.50" and is listed as a
                    ' change.
                    If tmp1Int <> 0 Then
                        If Not entCCMaster.LOANAMOUNT.Value.ToString("###,###,###.00").Equals(tmp1Int.ToString("###,###,###.00"), StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "LOANAMOUNT"
                            newDifference.Name = "LOANAMOUNT"
                            ' NewValue ends in ".00", because the update's amount was rounded to a
                            ' whole number first.
                            newDifference.NewValue = tmp1Int.ToString("###,###,###.00")
                            newDifference.CurrentValue = entCCMaster.LOANAMOUNT.Value.ToString("###,###,###.00")
                            newDifference.Description = "Loan Amount"
                            differences.Add(newDifference)
                        End If
                    End If
                    ' When prop is Nothing, curProp1 keeps its initialized values. The values are
                    ' copied as given, with no state conversion.
                    If Not UpdateDifferences.prop Is Nothing Then
                        ' A Nothing field in the update's property stays Nothing here and counts
                        ' as blank in the checks below.
                        curProp1.PROPSTREET = UpdateDifferences.prop.PROPSTREET
                        curProp1.PROPCITY = UpdateDifferences.prop.PROPCITY
                        curProp1.PROPSTATE = UpdateDifferences.prop.PROPSTATE
                        curProp1.PROPZIP = UpdateDifferences.prop.PROPZIP
                        curProp1.SHORTLEGAL = UpdateDifferences.prop.SHORTLEGAL
                        curProp1.PARCELID = UpdateDifferences.prop.PARCELID
                        curProp1.PROPCOUNTY = UpdateDifferences.prop.PROPCOUNTY
                    End If
                    ' Property 1 of the file again. The checks below repeat the order-path
                    ' property rules field for field.
                    curProp = propDAL1.GetRecord(fileNo, 1)

                    ' From here on, the seven property checks match the order path's. Both paths
                    ' produce the same codes, and the accept handler sends those codes to curProp.
                    If curProp1.PROPSTREET <> String.Empty Then
                        If Not curProp.PROPSTREET.Equals(curProp1.PROPSTREET, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPSTREET"
                            newDifference.Name = "PROPSTREET"
                            newDifference.NewValue = curProp1.PROPSTREET
                            newDifference.CurrentValue = curProp.PROPSTREET
                            newDifference.Description = "Property 1 Street"
                            differences.Add(newDifference)
                        End If
                    End If

                    If curProp1.PROPCITY <> String.Empty Then
                        If Not curProp.PROPCITY.Equals(curProp1.PROPCITY, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPCITY"
                            newDifference.Name = "PROPCITY"
                            newDifference.NewValue = curProp1.PROPCITY
                            newDifference.CurrentValue = curProp.PROPCITY
                            newDifference.Description = "Property 1 City"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The update's PROPSTATE was copied without conversion, so it is compared in
                    ' the form the update holds.
                    If curProp1.PROPSTATE <> String.Empty Then
                        If Not curProp.PROPSTATE.Equals(curProp1.PROPSTATE, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPSTATE"
                            newDifference.Name = "PROPSTATE"
                            newDifference.NewValue = curProp1.PROPSTATE
                            newDifference.CurrentValue = curProp.PROPSTATE
                            newDifference.Description = "Property 1 State"
                            differences.Add(newDifference)
                        End If
                    End If

                    If curProp1.PROPZIP <> String.Empty Then
                        If Not curProp.PROPZIP.Equals(curProp1.PROPZIP, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPZIP"
                            newDifference.Name = "PROPZIP"
                            newDifference.NewValue = curProp1.PROPZIP
                            newDifference.CurrentValue = curProp.PROPZIP
                            newDifference.Description = "Property 1 Zip"
                            differences.Add(newDifference)
                        End If
                    End If

                    If curProp1.SHORTLEGAL <> String.Empty Then
                        If Not curProp.SHORTLEGAL.Equals(curProp1.SHORTLEGAL, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "SHORTLEGAL"
                            newDifference.Name = "SHORTLEGAL"
                            newDifference.NewValue = curProp1.SHORTLEGAL
                            newDifference.CurrentValue = curProp.SHORTLEGAL
                            newDifference.Description = "Property 1 Short Legal"
                            differences.Add(newDifference)
                        End If
                    End If

                    If curProp1.PARCELID <> String.Empty Then
                        If Not curProp.PARCELID.Equals(curProp1.PARCELID, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PARCELID"
                            newDifference.Name = "PARCELID"
                            newDifference.NewValue = curProp1.PARCELID
                            newDifference.CurrentValue = curProp.PARCELID
                            newDifference.Description = "Property 1 Parcel Id"
                            differences.Add(newDifference)
                        End If
                    End If

                    If curProp1.PROPCOUNTY <> String.Empty Then
                        If Not curProp.PROPCOUNTY.Equals(curProp1.PROPCOUNTY, StringComparison.OrdinalIgnoreCase) Then
                            newDifference = New DataDifferences
                            newDifference.Code = "PROPCOUNTY"
                            newDifference.Name = "PROPCOUNTY"
                            newDifference.NewValue = curProp1.PROPCOUNTY
                            newDifference.CurrentValue = curProp.PROPCOUNTY
                            newDifference.Description = "Property 1 County"
                            differences.Add(newDifference)
                        End If
                    End If

                    ' The stored buyers and sellers of this file, matched to the update's records
                    ' by BSORDER as on the order path.
                    Dim bsInfOs2 As List(Of BSINFO) = bsInfoDAL1.GetRecord(fileNo, "B")
                    Dim corps2 As List(Of BSCORP) = corpInfoDAL.GetRecord(fileNo, "B")

                    ' The stored sellers are read with flag S, as on the order path, for matching
                    ' by BSORDER below.
                    Dim bsInfOs3 As List(Of BSINFO) = bsInfoDAL1.GetRecord(fileNo, "S")
                    Dim corps3 As List(Of BSCORP) = corpInfoDAL.GetRecord(fileNo, "S")

                    ' Unlike the order path, buyers and sellers are replaced here rather than
                    ' appended to, split by BSFLAG, and a record with any other flag is dropped.
                    ' BuyerSeller must not be Nothing. BSORDER is taken from the update as it is,
                    ' and the stored record with the same order is the one compared.
                    buyers = UpdateDifferences.BuyerSeller.Where(Function(i) i.BSFLAG = "B").ToList
                    ' The accept handler looks up incoming sellers in this list by BSORDER using
                    ' First. If the update holds two sellers of the same order, the first one's
                    ' values are the ones saved for rows of either.
                    sellers = UpdateDifferences.BuyerSeller.Where(Function(i) i.BSFLAG = "S").ToList

                    ' Each buyer in the update is compared, whether or not the file has a stored
                    ' buyer of that order.
                    For Each buyer As BSINFO In buyers
                        ' Matching is the same as on the order path. A duplicate stored BSORDER
                        ' makes SingleOrDefault throw, and a missing one is compared against a
                        ' freshly initialized record.
                        Dim buyer1 As BSINFO = (From b As BSINFO In bsInfOs2 Where b.BSORDER = buyer.BSORDER Select b).SingleOrDefault
                        ' A buyer order that the file lacks is compared against an initialized
                        ' record, so each non-blank field of that update record becomes a row.
                        If buyer1 Is Nothing Then
                            buyer1 = bsInfoDAL1.Initialize_Field_Values
                            buyer1.BSORDER = buyer.BSORDER
                            buyer1.BSFLAG = "B"
                        End If

                        ' These comparisons repeat the order path field for field, with the same
                        ' codes, descriptions and type mapping.
                        If Not buyer.BSNAME = String.Empty Then
                            ' BSNAME is compared only when the update holds a non-blank name, as
                            ' on the order path.
                            If Not buyer1.BSNAME.Equals(buyer.BSNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSNAME" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSNAME" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSNAME
                                newDifference.CurrentValue = buyer1.BSNAME
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Full Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSFIRST = String.Empty Then
                            If Not buyer1.BSFIRST.Equals(buyer.BSFIRST, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSFIRST" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSFIRST" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSFIRST
                                newDifference.CurrentValue = buyer1.BSFIRST
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " First Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSMIDDLE = String.Empty Then
                            If Not buyer1.BSMIDDLE.Equals(buyer.BSMIDDLE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSMIDDLE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSMIDDLE" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSMIDDLE
                                newDifference.CurrentValue = buyer1.BSMIDDLE
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Middle Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSLASTNAME = String.Empty Then
                            If Not buyer1.BSLASTNAME.Equals(buyer.BSLASTNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSLASTNAME" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSLASTNAME" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSLASTNAME
                                newDifference.CurrentValue = buyer1.BSLASTNAME
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Last Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSSTREET = String.Empty Then
                            If Not buyer1.BSSTREET.Equals(buyer.BSSTREET, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSTREET" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSTREET" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSTREET
                                newDifference.CurrentValue = buyer1.BSSTREET
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Street"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not buyer.BSCITY = String.Empty Then
                            If Not buyer1.BSCITY.Equals(buyer.BSCITY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSCITY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSCITY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSCITY
                                newDifference.CurrentValue = buyer1.BSCITY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " City"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSSTATE = String.Empty Then
                            If Not buyer1.BSSTATE.Equals(buyer.BSSTATE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSTATE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSTATE" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSTATE
                                newDifference.CurrentValue = buyer1.BSSTATE
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " State"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not buyer.BSZIP = String.Empty Then
                            If Not buyer1.BSZIP.Equals(buyer.BSZIP, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSZIP" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSZIP" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSZIP
                                newDifference.CurrentValue = buyer1.BSZIP
                                newDifference.Description = "Buyer " & buyer.BSORDER.ToString & " Zip"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not buyer.BSEMAIL1 = String.Empty Then
                            If Not buyer1.BSEMAIL1.Equals(buyer.BSEMAIL1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSEMAIL1" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSEMAIL1" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSEMAIL1
                                newDifference.CurrentValue = buyer1.BSEMAIL1
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Email"
                                differences.Add(newDifference)
                            End If
                        End If
                        ' The update's SSN is compared as it stands, without formatting.
                        If Not buyer.BSSSNTAXID = String.Empty Then
                            If Not buyer1.BSSSNTAXID.Equals(buyer.BSSSNTAXID, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSSSNTAXID" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSSSNTAXID" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSSSNTAXID
                                newDifference.CurrentValue = buyer1.BSSSNTAXID
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " SSN"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' If the update's number is in a different form from what
                        ' PhoneNumberFormat gives for the stored one, a row is added even when the
                        ' digits are the same.
                        If Not buyer.BSPHONE1 = String.Empty Then
                            ' On this path only the stored phone is formatted. The incoming number
                            ' is compared as UpdateDifferences holds it.
                            buyer1.BSPHONE1 = HelperFunctions.PhoneNumberFormat(buyer1.BSPHONE1)
                            If Not buyer1.BSPHONE1.Equals(buyer.BSPHONE1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE1" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE1" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE1
                                newDifference.CurrentValue = buyer1.BSPHONE1
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 1"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not buyer.BSPHONE1TY = String.Empty Then
                            If Not buyer1.BSPHONE1TY.Equals(buyer.BSPHONE1TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE1TY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE1TY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE1TY
                                newDifference.CurrentValue = buyer1.BSPHONE1TY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 1 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' BSPHONE2 is compared whenever the update sets it, whatever BSPHONE1
                        ' holds, because this path does not build the phone slots itself.
                        If Not buyer.BSPHONE2 = String.Empty Then
                            buyer1.BSPHONE2 = HelperFunctions.PhoneNumberFormat(buyer1.BSPHONE2)
                            If Not buyer1.BSPHONE2.Equals(buyer.BSPHONE2, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE2" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE2" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE2
                                newDifference.CurrentValue = buyer1.BSPHONE2
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 2"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not buyer.BSPHONE2TY = String.Empty Then
                            If Not buyer1.BSPHONE2TY.Equals(buyer.BSPHONE2TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSPHONE2TY" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSPHONE2TY" + buyer.BSORDER.ToString
                                newDifference.NewValue = buyer.BSPHONE2TY
                                newDifference.CurrentValue = buyer1.BSPHONE2TY
                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Phone 2 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' A type code in the update outside M, W and C still adds a row when it
                        ' differs, but leaves NewValue unassigned.
                        If Not buyer.BSTYPE = String.Empty Then
                            If Not buyer1.BSTYPE.Equals(buyer.BSTYPE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "BBSTYPE" + buyer.BSORDER.ToString
                                newDifference.Name = "BBSTYPE" + buyer.BSORDER.ToString
                                Select Case buyer.BSTYPE
                                    Case Is = "M"
                                        newDifference.NewValue = "Man"
                                    Case Is = "W"
                                        newDifference.NewValue = "Woman"
                                    Case Is = "C"
                                        newDifference.NewValue = "Corporation"
                                End Select

                                Select Case buyer1.BSTYPE
                                    Case Is = "M"
                                        newDifference.CurrentValue = "Man"
                                    Case Is = "W"
                                        newDifference.CurrentValue = "Woman"
                                    Case Is = "C"
                                        newDifference.CurrentValue = "Corporation"
                                End Select

                                newDifference.Description = "Buyer " + buyer.BSORDER.ToString + " Type"

                                differences.Add(newDifference)
                            End If
                        End If
                    Next

                    ' Sellers repeat the buyer rules with the "S" prefix, as on the order path.
                    For Each seller As BSINFO In sellers
                        ' Sellers are matched against bsInfOs3, the stored sellers, exactly as on
                        ' the order path.
                        Dim seller1 As BSINFO = (From s As BSINFO In bsInfOs3 Where s.BSORDER = seller.BSORDER Select s).SingleOrDefault
                        If seller1 Is Nothing Then
                            seller1 = bsInfoDAL1.Initialize_Field_Values
                            seller1.BSORDER = seller.BSORDER
                            seller1.BSFLAG = "S"
                        End If

                        ' Seller rows here carry the same codes as on the order path, so the
                        ' accept handler treats them the same way.
                        If Not seller.BSNAME = String.Empty Then
                            If Not seller1.BSNAME.Equals(seller.BSNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSNAME" + seller.BSORDER.ToString
                                newDifference.Name = "SBSNAME" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSNAME
                                newDifference.CurrentValue = seller1.BSNAME
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Full Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSFIRST = String.Empty Then
                            If Not seller1.BSFIRST.Equals(seller.BSFIRST, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSFIRST" + seller.BSORDER.ToString
                                newDifference.Name = "SBSFIRST" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSFIRST
                                newDifference.CurrentValue = seller1.BSFIRST
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " First Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSMIDDLE = String.Empty Then
                            If Not seller1.BSMIDDLE.Equals(seller.BSMIDDLE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSMIDDLE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSMIDDLE" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSMIDDLE
                                newDifference.CurrentValue = seller1.BSMIDDLE
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Middle Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSLASTNAME = String.Empty Then
                            If Not seller1.BSLASTNAME.Equals(seller.BSLASTNAME, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSLASTNAME" + seller.BSORDER.ToString
                                newDifference.Name = "SBSLASTNAME" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSLASTNAME
                                newDifference.CurrentValue = seller1.BSLASTNAME
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Last Name"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSSTREET = String.Empty Then
                            If Not seller1.BSSTREET.Equals(seller.BSSTREET, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSTREET" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSTREET" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSTREET
                                newDifference.CurrentValue = seller1.BSSTREET
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Street"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSCITY = String.Empty Then
                            If Not seller1.BSCITY.Equals(seller.BSCITY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSCITY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSCITY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSCITY
                                newDifference.CurrentValue = seller1.BSCITY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " City"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSSTATE = String.Empty Then
                            If Not seller1.BSSTATE.Equals(seller.BSSTATE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSTATE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSTATE" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSTATE
                                newDifference.CurrentValue = seller1.BSSTATE
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " State"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSZIP = String.Empty Then
                            If Not seller1.BSZIP.Equals(seller.BSZIP, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSZIP" + seller.BSORDER.ToString
                                newDifference.Name = "SBSZIP" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSZIP
                                newDifference.CurrentValue = seller1.BSZIP
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Zip"
                                differences.Add(newDifference)
                            End If
                        End If

                        If Not seller.BSEMAIL1 = String.Empty Then
                            If Not seller1.BSEMAIL1.Equals(seller.BSEMAIL1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSEMAIL1" + seller.BSORDER.ToString
                                newDifference.Name = "SBSEMAIL1" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSEMAIL1
                                newDifference.CurrentValue = seller1.BSEMAIL1
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Email"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSSSNTAXID = String.Empty Then
                            If Not seller1.BSSSNTAXID.Equals(seller.BSSSNTAXID, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSSSNTAXID" + seller.BSORDER.ToString
                                newDifference.Name = "SBSSSNTAXID" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSSSNTAXID
                                newDifference.CurrentValue = seller1.BSSSNTAXID
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " SSN"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' Only the stored seller phone is formatted before comparing. The update's
                        ' number is used as it stands.
                        If Not seller.BSPHONE1 = String.Empty Then
                            seller1.BSPHONE1 = HelperFunctions.PhoneNumberFormat(seller1.BSPHONE1)
                            If Not seller1.BSPHONE1.Equals(seller.BSPHONE1, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE1" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE1" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE1
                                newDifference.CurrentValue = seller1.BSPHONE1
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 1"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSPHONE1TY = String.Empty Then
                            If Not seller1.BSPHONE1TY.Equals(seller.BSPHONE1TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE1TY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE1TY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE1TY
                                newDifference.CurrentValue = seller1.BSPHONE1TY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 1 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' As for buyers, BSPHONE2 from the update is compared on its own.
                        If Not seller.BSPHONE2 = String.Empty Then
                            seller1.BSPHONE2 = HelperFunctions.PhoneNumberFormat(seller1.BSPHONE2)
                            If Not seller1.BSPHONE2.Equals(seller.BSPHONE2, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE2" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE2" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE2
                                newDifference.CurrentValue = seller1.BSPHONE2
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 2"
                                differences.Add(newDifference)
                            End If
                        End If
                        If Not seller.BSPHONE2TY = String.Empty Then
                            If Not seller1.BSPHONE2TY.Equals(seller.BSPHONE2TY, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSPHONE2TY" + seller.BSORDER.ToString
                                newDifference.Name = "SBSPHONE2TY" + seller.BSORDER.ToString
                                newDifference.NewValue = seller.BSPHONE2TY
                                newDifference.CurrentValue = seller1.BSPHONE2TY
                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Phone 2 Type"
                                differences.Add(newDifference)
                            End If
                        End If

                        ' A seller type outside M, W and C compares as text but maps to no label.
                        If Not seller.BSTYPE = String.Empty Then
                            If Not seller1.BSTYPE.Equals(seller.BSTYPE, StringComparison.OrdinalIgnoreCase) Then
                                newDifference = New DataDifferences
                                newDifference.Code = "SBSTYPE" + seller.BSORDER.ToString
                                newDifference.Name = "SBSTYPE" + seller.BSORDER.ToString
                                Select Case seller.BSTYPE
                                    Case Is = "M"
                                        newDifference.NewValue = "Man"
                                    Case Is = "W"
                                        newDifference.NewValue = "Woman"
                                    Case Is = "C"
                                        newDifference.NewValue = "Corporation"
                                End Select

                                Select Case seller1.BSTYPE
                                    Case Is = "M"
                                        newDifference.CurrentValue = "Man"
                                    Case Is = "W"
                                        newDifference.CurrentValue = "Woman"
                                    Case Is = "C"
                                        newDifference.CurrentValue = "Corporation"
                                End Select

                                newDifference.Description = "Seller " + seller.BSORDER.ToString + " Type"

                                ' This is the last row either path can add before binding.
                                differences.Add(newDifference)
                            End If
                        End If
                    Next
                End If

                ' Rows are sorted by Description with the default string comparer, which groups
                ' each party's rows together, for example "Buyer 1 City" before "Buyer 1 Email".
                ' With no differences, DataSource is left as it was. The column resize runs in
                ' either case.
                If differences.Count > 0 Then
                    ' ToList hands the grid a new sorted list, and differences itself stays in
                    ' insertion order. The accept handler works from the grid rows, so the ticks
                    ' apply to this sorted copy.
                    uxLienSearchDocumentsGridView.DataSource = differences.OrderBy(Function(d) d.Description).ToList
                End If
                ' The resize runs after the DataSource assignment, so the column widths can take
                ' any newly bound rows into account.
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)
            Catch ex As Exception
                ' Any exception ends the whole comparison and only its message is shown. The grid
                ' is not bound, because the binding comes after every comparison. The checkboxes
                ' and the entCCMaster defaults and formatted phones keep whatever was already set
                ' when the exception was thrown.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

End Class
