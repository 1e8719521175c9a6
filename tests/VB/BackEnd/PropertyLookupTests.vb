''' <summary>
''' 013's property screen as its callers open it (CreateObject("IxmeFen.StartProgram"), Start, PropertyInfo) for a
''' file of a temporary company, against the back end's stand-in: an address typed gets no suggestions here (009's config
''' names no map service); one picked ("..., USA") is looked up.
''' </summary>
<Collection("Forms")>
Public Class PropertyLookupTests

    ''' <summary>A PartnerJob, whose making keeps the domain's config where the screen's lookup first uses System.Web.</summary>
    Public Class LookupJob
        Inherits PartnerJob

        ''' <summary>The client's file as a sync keeps it in the back end, with its property.</summary>
        Public Sub SaveFile(fileNo As String, street As String, county As String, parcel As String)
            Using c As New welteTix.ccLink.TelteNexClient
                Assert.True(c.SaveFullFile(fileNo, "1001", New welteTix.ccLink.FullFile With {.CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo},
                    .Property = {New welteTix.ccLink.PROPERTY With {.PROPSTREET = street, .PROPZIP = "33755", .PROPCOUNTY = county, .PARCELID = parcel}}}))
            End Using
        End Sub

        ''' <summary>The address picked on the screen of the file; each message box and the fields the lookup filled.</summary>
        Public Function Lookup(fileNo As String, address As String) As String()
            Dim seen As New List(Of String)
            Dim picked = False
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                           seen.Add("box: " & BoxText(box))
                                           box.Close()
                                       Next
                                       Dim form = Application.OpenForms.OfType(Of IxmeFen.frmPropertyInfo)().FirstOrDefault(Function(f) f.Visible)
                                       If form Is Nothing Then Return
                                       If Not picked Then
                                           picked = True
                                           Dim box = CType(Member(form, "uxPropertyAddress"), Telerik.WinControls.UI.RadAutoCompleteBox)
                                           ' Each key typed asks the map service the program's config names for suggestions.
                                           Try
                                               For Each key In address.Substring(0, 4) : box.Text &= key : Next
                                               seen.Add("suggestions: " & box.AutoCompleteItems.Count)
                                           Catch ex As Exception
                                               seen.Add("typing threw " & ex.GetType().Name)
                                           End Try
                                           box.Text = address
                                           Invoke(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                       ElseIf Not CBool(Member(form, "workerrunning")) Then
                                           timer.Stop()
                                           seen.Add(String.Join("|", {"txtStreet", "cboCity", "cboStates", "txtZip", "cboCounty", "txtParcelID"}.Select(Function(n) form.Controls.Find(n, True)(0).Text)))
                                           form.Close()
                                       End If
                                   End Sub
            timer.Start()
            Dim starter As Object = CreateObject("IxmeFen.StartProgram")
            starter.Start("1001")
            starter.PropertyInfo(fileNo, "1001", False, 0)
            timer.Stop()
            Return seen.ToArray()
        End Function
    End Class

    <Fact>
    Public Sub AnAddressTypedThrowsNothingAndOnePickedFillsTheScreenWithWhatAFileHoldsForIt()
        Using run As New GatewayRun("CC-1", "FL", "Pinellas", 5760)
            Dim domain = AppDomain.CreateDomain("Lookup", Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(GetType(LookupJob).Assembly.Location), .ConfigurationFile = run.Store & "/job.config"})
            Try
                Dim job = CType(domain.CreateInstanceAndUnwrap(GetType(LookupJob).Assembly.FullName, GetType(LookupJob).FullName), LookupJob)
                job.SaveFile("CC-1", "12 Main St", "Pinellas", "15-29-16-00001")
                Assert.Equal({"suggestions: 0", "12 Main St|Clearwater|FL|33755|Pinellas|15-29-16-00001"}, job.Lookup("CC-1", "12 Main St, Clearwater, FL 33755, USA"))
                Assert.Equal({"suggestions: 0", "40 Elm Ave|Dunedin|FL|34698||"}, job.Lookup("CC-1", "40 Elm Ave, Dunedin, FL 34698, USA"))
            Finally
                AppDomain.Unload(domain)
            End Try
        End Using
    End Sub

End Class
