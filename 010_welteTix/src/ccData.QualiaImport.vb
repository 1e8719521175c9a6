' Imports an XML title commitment into the stored records for one file number, then saves its
' attached PDFs to disk. ImportQualia loads the XML and reads the existing property rows for the
' file. It walks the children of the /title_commitment root, filling a CCMASTER object, separate
' borrower and seller lists, the property list and a list of attached documents. Only after the
' whole walk are these written through the DAL classes, all sharing one DbRoutines instance. The
' PDFs are then decoded into a per-file archive folder.
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports IxmeFen
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Xml
Imports dalreZa
Imports System.Web
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Pkcs
Imports System.Web.Http
Imports System.Web.Http.SelfHost
Imports System.Net.Http
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json.Linq
Imports Telerik.WinControls.UI

Partial Public Class ccData

  ''' <summary>
  ''' Returns True once parsing and all writes finish. Any exception, including a failed conversion
  ''' or file write, is shown in a message box and the function falls through to its default of
  ''' False.
  ''' </summary>
  Function ImportQualia(fileNo As String, dataPath As String, importFile As String) As Boolean

    Try

      Dim doc As New XmlDocument()
      doc.Load(importFile)

      Dim routines As New DbRoutines
      routines.InitializeCodebase(dataPath)

      Dim ccObj As New ccLink.CCMASTER
      Dim bsList As New List(Of ccLink.BSINFO)
      Dim sbList As New List(Of ccLink.BSINFO)
      ' Existing property rows are loaded first so the XML properties can overwrite them by
      ' position rather than always adding new rows.
      Dim properList As List(Of ccLink.PROPERTY) = New PropertyDAL(dataPath, routines).GetRecord(fileNo.Trim)

      Dim doclist As New List(Of Documentbyte)

      ' Check if the node exists 
      Dim titleNode As XmlNode = doc.DocumentElement.SelectSingleNode("/title_commitment")
      ' With no title_commitment root, nothing is parsed or written, yet the method still returns
      ' True.
      If titleNode IsNot Nothing Then

        For Each node As XmlNode In titleNode

          Select Case node.Name

            Case "borrowers"

              For Each bsNode As XmlNode In node.ChildNodes

                Dim bsItem = New ccLink.BSINFO
                bsItem.BSFLAG = "B"
                ' BSORDER is 1-based within each role, so the third borrower node gets 3.
                bsItem.BSORDER = bsList.Count + 1

                For Each bschildNode As XmlNode In bsNode.ChildNodes

                  Select Case bschildNode.Name

                    Case "suffix"
                      bsItem.BSSUFFIX = bschildNode.InnerText

                    Case "last_name"
                      bsItem.BSLASTNAME = bschildNode.InnerText

                    Case "middle_name"
                      bsItem.BSMIDDLE = bschildNode.InnerText

                    Case "first_name"
                      bsItem.BSFIRST = bschildNode.InnerText

                    Case "full_name"
                      bsItem.BSNAME = bschildNode.InnerText

                  End Select

                Next

                bsList.Add(bsItem)

              Next

            Case "sellers"

              For Each bsNode As XmlNode In node.ChildNodes

                Dim bsItem = New ccLink.BSINFO
                bsItem.BSFLAG = "S"
                ' Sellers are counted in their own list, so seller order restarts at 1,
                ' independent of the borrowers.
                bsItem.BSORDER = sbList.Count + 1

                For Each bschildNode As XmlNode In bsNode.ChildNodes

                  Select Case bschildNode.Name

                    Case "suffix"
                      bsItem.BSSUFFIX = bschildNode.InnerText

                    Case "last_name"
                      bsItem.BSLASTNAME = bschildNode.InnerText

                    Case "middle_name"
                      bsItem.BSMIDDLE = bschildNode.InnerText

                    Case "first_name"
                      bsItem.BSFIRST = bschildNode.InnerText

                    Case "full_name"
                      bsItem.BSNAME = bschildNode.InnerText

                  End Select

                Next
                sbList.Add(bsItem)
              Next

            Case "properties"

              Dim lstidx As Integer = 0
              For Each bsNode As XmlNode In node.ChildNodes
                lstidx += 1

                Dim pro As ccLink.PROPERTY
                ' The nth property node updates the nth existing row. With two stored rows and
                ' three nodes, rows 0 and 1 are overwritten and the third becomes a new record
                ' marked with PROPIDENT -1.
                If properList.Count >= lstidx Then pro = properList(lstidx - 1) Else pro = New ccLink.PROPERTY : pro.PROPIDENT = -1
                For Each bschildNode As XmlNode In bsNode.ChildNodes
                  Select Case bschildNode.Name

                    Case "address_1"
                      pro.PROPSTREET = bschildNode.InnerText

                    Case "address_2"
                      ' This relies on address_1 coming before address_2. The second line is
                      ' appended after ", " only when both parts are non-empty, and Continue For
                      ' here moves to the next child node.
                      If pro.PROPSTREET = String.Empty OrElse bschildNode.InnerText = String.Empty Then Continue For Else pro.PROPSTREET += ", " + bschildNode.InnerText

                    Case "zipcode"
                      pro.PROPZIP = bschildNode.InnerText

                    Case "city"
                      pro.PROPCITY = bschildNode.InnerText

                    Case "state"
                      pro.PROPSTATE = HelperFunctions.StateInitialsToName(bschildNode.InnerText)

                    Case "county"
                      pro.PROPCOUNTY = bschildNode.InnerText

                  End Select

                Next
                ' Only records built fresh above are appended; overwritten rows are already in the
                ' list.
                If properList.Count < lstidx Then properList.Add(pro)

              Next

            Case "loan_amount"

              ' Continue For skips to the next top-level node, leaving the field unchanged. A
              ' non-numeric value makes CInt throw, ending the import in the Catch.
              If node.InnerText = String.Empty Then Continue For
              ccObj.LOANAMOUNT = CInt(node.InnerText)

            Case "purchase_price_amount"

              If node.InnerText = String.Empty Then Continue For
              ccObj.SALESPRICE = CDec(node.InnerText)

            Case "due_date"

              If node.InnerText = String.Empty Then Continue For
              ccObj.DUEBACKDAT = CDate(node.InnerText)

            Case "customer_name"
              ccObj.CUSTNAME = node.InnerText

            Case "customer_contact"
              For Each bschildNode As XmlNode In node.ChildNodes

                Select Case bschildNode.Name

                  Case "name"
                    ccObj.CUSTCONTCT = bschildNode.InnerText

                  Case "phone"
                    ccObj.CUSTPHONE1 = bschildNode.InnerText

                End Select

              Next

            Case "files"

              For Each bsNode As XmlNode In node.ChildNodes
                Dim myDoc As New Documentbyte

                For Each bschildNode As XmlNode In bsNode.ChildNodes

                  Select Case bschildNode.Name
                    Case "name"
                      myDoc.documentName = bschildNode.InnerText

                    Case "base_64"
                      myDoc.docBytes = bschildNode.InnerText

                  End Select

                Next
                doclist.Add(myDoc)
              Next

            ' Messages are recognised but ignored, as are any node names not listed.
            Case "messages"

          End Select

        Next

        ' The master record, both party lists and the properties are written only after the whole
        ' XML has been read.
        Dim ccDal As New CcMasterDAL(dataPath, routines)
        ccDal.UpdateRecord(ccObj, fileNo.Trim)

        Dim bsDal As New BsInfoDAL(dataPath, routines)
        bsDal.UpdateRecord(bsList, fileNo.Trim)

        bsDal = New BsInfoDAL(dataPath, routines)
        bsDal.UpdateRecord(sbList, fileNo.Trim)

        ' Every row in the list is written, including stored rows that no XML property matched.
        For Each pro In properList
          Dim propDal As New PropertyDAL(dataPath, routines)
          propDal.UpdateRecord(pro, fileNo.Trim)
        Next

        ' dataPath is concatenated directly, so it must end with a separator for the folder to sit
        ' inside it.
        Dim archiveDoc = dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo.Trim)
        If Not Directory.Exists(archiveDoc) Then
          Directory.CreateDirectory(archiveDoc)
        End If


        For Each docItem In doclist

          If docItem.docExtension = String.Empty Then
            ' When no extension is set, it is taken from the name: "deed.PDF" gives "PDF", which
            ' the lower-casing below turns into "pdf".
            docItem.docExtension = Path.GetExtension(docItem.documentName).Replace(".", String.Empty)
          End If

          Select Case docItem.docExtension.ToLower
            Case "pdf"
              If docItem.docBytes.Trim <> String.Empty Then
                ' Path.GetFileName drops any folder part of the supplied name. A repeated name
                ' overwrites the earlier file, and invalid base-64 throws into the Catch.
                IO.File.WriteAllBytes(archiveDoc & "\" & Path.GetFileName(docItem.documentName), Convert.FromBase64String(docItem.docBytes))
              End If
          End Select

        Next

      End If


      Return True

    Catch ex As Exception
      ' After the message, control reaches End Function without a Return, so the result is False.
      MessageBox.Show(ex.Message)
    End Try

  End Function


End Class
