Partial Public Class CcMasterDAL

   ''' <summary>
   ''' The file's tracking name (the TRACKNAME column), as 009's calendar labels each item; empty when
   ''' no record has exactly this file number.
   ''' </summary>
   Public Function GetTrackingName(ByVal fileNo As String) As String
      Dim record As ccLink.CCMASTER = GetRecord(fileNo)
      If record Is Nothing Then Return String.Empty
      Return record.TRACKNAME
   End Function

End Class
