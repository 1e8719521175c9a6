' Finds the next free file number for an order and runs the document grid and searcher dropdown.
' GetNextFileNumber chooses a NEXTFILE data file, which is per group only when USERGRP.DAT has
' entries and args(14) is true. It reads the last number, increments its rightmost run of digits
' until no master record exists, and writes the result back. The popup width is measured once into
' widestSearcher, and icons are cached per extension in ImageList1.
Imports System.IO
Imports welteTix.ccLink

Partial Public Class OrderExpress
    Inherits Telerik.WinControls.UI.RadForm

    Private Function GetNextFileNumber() As String
        Dim tLast As String, ch As String, startIndex As Long
        Dim nLen As Integer, idx1 As Integer, idx2 As Integer, nCnt As Integer, limit As Integer
        Dim origLen As Integer
        Dim intStr As String, ret As String
        nCnt = 0 : tLast = String.Empty : ret = String.Empty
        ' Any failing statement stops the lookup and empty is returned.
        On Error GoTo ErrHandler
        '-----------------------------------------------------------------------------
        'check if cc users has been assigned yo different file groups
        '-----------------------------------------------------------------------------
        Dim groupFile As String = $"{args(2)}USERGRP.DAT"
        ' Only the count of non-empty lines matters, and an empty file leaves nCnt at zero.
        If System.IO.File.Exists(groupFile) Then
            Using sr As New StreamReader(groupFile)
                Do
                    Dim group As String = sr.ReadLine()
                    If group <> String.Empty Then nCnt += 1
                Loop Until sr.EndOfStream
            End Using
        End If
        '-------------------------------------------
        Dim m_nextFile As String = $"{args(2)}NEXTFILE.DAT"
        ' Without groups, or with args(14) false, the shared NEXTFILE.DAT is used.
        If nCnt > 0 Then
            If CBool(args(14)) Then
                If args(15) = String.Empty Then 'if nextFile calculation is not restricted to one file group

                    Using frmX As New UserGroups
                        '----------------------------------------
                        'show user groups
                        '----------------------------------------
                        frmX.args = args : frmX.ShowDialog()
                        ' Cancelling returns empty without touching any file, and choosing no
                        ' group keeps the shared file.
                        If frmX.cancel Then
                            GetNextFileNumber = String.Empty : Exit Function
                        Else
                            If frmX.selectedGroup <> String.Empty Then
                                m_nextFile = $"{args(2)}NEXTFILE_{ValidFileName(frmX.selectedGroup)}.DAT"
                            End If
                        End If
                    End Using
                Else
                    'use file specific to this group
                    m_nextFile = $"{args(2)}NEXTFILE_{ValidFileName(args(15))}.DAT"
                End If
            End If
        End If

        Dim count As Integer
        If System.IO.File.Exists(m_nextFile) Then
            Using sr As New StreamReader(m_nextFile)
                tLast = sr.ReadLine
            End Using
        End If

        ' A missing or blank file gives empty, and nothing is written.
        If tLast.Length = 0 Then
            Return ret
        End If
        count = 0
        limit = 100
        Dim masterDal As New CcMasterDAL(args(2), dbEngine)
        Dim mstrRec As CCMASTER = masterDal.GetRecord(tLast)
        ' A last number with no master record is reused as is (see the Else branch) and written
        ' back unchanged.
        If (mstrRec IsNot Nothing) Then
            While True
                startIndex = 0 : idx1 = 0 : idx2 = 0
                ' Scanning from the right, idx2 ends at the last digit of the rightmost digit run
                ' and idx1 at its first digit, so only that run is incremented.
                For x As Integer = tLast.Length To 1 Step -1
                    ch = Mid(tLast, x, 1)
                    If Asc(ch) >= 48 And Asc(ch) <= 57 Then
                        If idx1 = 0 Then idx2 = x
                        idx1 = x
                    Else
                        If idx2 > 0 Then Exit For
                    End If
                Next x
                ' With no digits a 1 is appended, so "AB" gives "AB1". When the whole value is
                ' digits, "123" gives "124".
                If idx2 = 0 Then
                    ret = tLast & "1"
                ElseIf idx1 = 1 And idx2 = tLast.Length Then
                    ret = CStr(Val(tLast) + 1)
                ElseIf idx1 = 1 Then
                    ' The digits lead here, so "12A" gives idx1=1 and idx2=2, producing "13A".
                    startIndex = CLng(Val(Strings.Left(tLast, idx2)) + 1)
                    ret = CStr(startIndex) + Mid(tLast, idx2 + 1)
                Else
                    ' Leading zeros keep the run's width, so "A0099B" gives nLen=4, startIndex=100
                    ' and "A0100B". When the run must grow, "A99" becomes "A100".
                    nLen = idx2 - idx1 + 1
                    startIndex = CLng(Val(Mid(tLast, idx1, nLen)) + 1)
                    origLen = Len(CStr(startIndex))
                    If origLen > nLen Then nLen = origLen
                    intStr = RSet((CStr(startIndex)), nLen)
                    intStr = intStr.Replace(" ", "0")
                    ret = _
                     Mid(tLast, 1, idx1 - 1) & _
                     intStr & Mid(tLast, idx2 + 1)
                End If
                Dim ccMasterDal2 As New CcMasterDAL(args(2), dbEngine)
                Dim mstrRec2 As CCMASTER = ccMasterDal2.GetRecord(ret)
                ' The first candidate with no master record is the answer.
                If mstrRec2 Is Nothing Then Exit While
                count += 1
                ' Each candidate already in the master table counts once, so 101 taken numbers in
                ' a row give empty and leave the file unchanged.
                If count <= limit Then
                    tLast = ret : nLen = Len(tLast)
                Else
                    ret = String.Empty : Exit While
                End If
            End While
        Else
            ret = tLast
        End If
        If ret = String.Empty Then Return String.Empty
        '-------------------------------------------
        Using srw As New StreamWriter(m_nextFile)
            srw.WriteLine(ret)
        End Using
        Return ret
' Any runtime error, including one in the group dialog or the data access, ends up here with an
' empty result.
ErrHandler:
        Return String.Empty
    End Function

    Private widestSearcher As Integer = 0

    Private Sub uxSearcherDropDown_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxSearcherDropDown.PopupOpening
        ' Zero means not yet measured, so the width is computed on the first opening only.
        If widestSearcher = 0 Then widestSearcher = HelperFunctions.ResizeDropDownWindow(uxSearcherDropDown.DropDownListElement)
    End Sub

    ''' <summary>Each document's name shows beside its file type's icon, as in the CPL and jacket documents grid.</summary>
    Private Sub uxDocumentGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocumentGrid.CellFormatting
        Dim cell = CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement)
        If e.Column.Name = "DocumentName" Then
            ' The extension is normalized to one leading dot, and a name without one gets the key
            ' ".".
            Dim extension As String = "." & Path.GetExtension(e.CellElement.Text).TrimStart("."c)
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
            End If
            cell.Image = ImageList1.Images(extension)
            cell.ImageAlignment = ContentAlignment.MiddleLeft
            cell.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Other columns clear any locally set image so reused cell elements don't keep an
            ' icon.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>View shows the order's document: it is written to the temporary folder and opened in the document viewer.</summary>
    Private Sub uxDocumentGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentGrid.CommandCellClick
        If e.Column.Name <> "View" Then Return
        Try
            Dim doc As document = DirectCast(e.Row.DataBoundItem, document)
            ' Invalid base64 or a row of another type throws, and the message box shows the error.
            Dim bytes As Byte() = Convert.FromBase64String(doc.docBytes)
            Dim shown As New Documents With {.name = doc.DocumentName, .displayText = doc.DocumentName,
                .fullName = Path.Combine(Path.GetTempPath(), HelperFunctions.ValidFileName(doc.DocumentName)), .fileSize = bytes.Length}
            ' The file in the temp folder is named after the cleaned document name, so a document
            ' with the same name overwrites it.
            IO.File.WriteAllBytes(shown.fullName, bytes)
            Using viewer As New DocumentViewer(uxFileNumber.Text.Trim, False, args(0), args(2), shown, String.Empty, bytes)
                viewer.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
