Partial Public Class TrackActDAL

	''' <summary>
	''' The activities of fileNo in the service's TRACKACT shape (what Informant lists), read
	''' through Get_Field_Values.
	''' </summary>
	Public Function GetTrackActDataLink(fileNo As String) As List(Of ccLink.TRACKACT)
		Return Get_Field_Values(_dataPath, fileNo).Select(Function(t) New ccLink.TRACKACT With {
			.TACTCODE = t.TACTCODE, .TACTOPER = t.TACTOPER, .TACTSTDATE = t.TACTSTDATE, .TACTSTTIME = t.TACTSTTIME,
			.TACTNDDATE = t.TACTNDDATE, .TACTNDTIME = t.TACTNDTIME, .TACTEDDATE = t.TACTEDDATE, .TACTEDTIME = t.TACTEDTIME,
			.TACTELAPSD = t.TACTELAPSD, .TACTMANGER = t.TACTMANGER, .TACTNOTES = t.TACTNOTES}).ToList()
	End Function

End Class
