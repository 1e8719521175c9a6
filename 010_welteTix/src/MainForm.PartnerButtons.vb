' Builds the partner logo buttons for the current section from a list of PartnerInfo records, in
' list order, onto one of two Telerik command bars. LoadPartnerButtons groups the buttons into
' rows of seven strips, gives each a display logo and a larger copy of it, and puts separators
' between the buttons of a row. Each button's ToolTipText carries the partner name and its Tag
' carries the larger logo. When the button is clicked, the lien and survey handlers read both back
' and use them to choose and fill the order form. The click handler is chosen from SelectedSection
' at build time, so that section must be set before the call. Rows are only ever appended to the
' bars, never removed.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports TelteNex.ClearQuote
Imports TelteNex.Triggers
Imports TelteNex.API
Imports TelteNex.FedEx
Imports TelteNex.EnsureNetConnection
Imports TelteNex.SearchConnect
Imports TelteNex.ComplianceVisoft
Imports TelteNex.BasePointSurveying
Imports DTIBarCode
Imports TelteNex.Tracers
Imports TelteNex.FTP
Imports TelteNex.AzureTransfer
Imports SKCLNET
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Enumerations
Imports Telerik.Charting
Imports Telerik.WinControls.Styles
Imports Newtonsoft.Json

Partial Public Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Partner Code Methods"

#Region "LoadPartners"
    ' builds the rows of partner buttons for the selected section and wires each button's click handler
    Private Sub LoadPartnerButtons(ByVal partners As List(Of PartnerInfo), ByVal desiredPartner As Boolean)

        ' Row and strip carry over from one pass to the next, and each button lands in the most
        ' recently made strip. That strip exists before the first Add because x is 1 on the first
        ' pass. With an empty list the loop never runs and no row is added.
        Dim row As CommandBarRowElement = Nothing
        ' Holds the strip being filled. Buttons and separators both go into it, so a strip's
        ' contents are exactly the run of positions since the last row break.
        Dim strip As CommandBarStripElement = Nothing

        ' x starts at 0 and is incremented before its first use, so the first partner is 1. The
        ' same counter is compared with partners.Count at the end of each pass to drop the
        ' trailing separator.
        Dim x As Integer = 0

        ' The method does no check on its argument, so a Nothing list throws at this For Each. An
        ' empty list simply adds nothing.
        For Each info As PartnerInfo In partners

            ' x is the 1-based position of the partner in the list. Row breaks and separators are
            ' both keyed on it, so the order of the list decides which row each vendor lands in.
            x = x + 1

            ' A new row and strip begin at every seventh partner, where x Mod 7 = 1, so each row
            ' holds seven buttons. Row one takes positions 1 to 7 and row two takes 8 to 14. The
            ' list stops at 71, which gives eleven rows. From position 78 on no case matches, so
            ' those buttons keep going into the strip begun at 71 and that row grows past seven.
            Select Case x
                ' For example, with 20 partners new rows begin at 1, 8 and 15, giving three rows
                ' that hold 7, 7 and 6 buttons. Partner 22 would open a fourth row, since 22 Mod 7
                ' = 1.
                Case 1, 8, 15, 22, 29, 36, 43, 50, 57, 64, 71
                    ' A fresh row element is made here. The row built before it keeps its strip
                    ' and buttons, because only the local variables move on to the new objects.
                    row = New CommandBarRowElement
                    row.StretchHorizontally = True
                    ' AutoToolTip is turned off here, on the strip and on each button. That leaves
                    ' ToolTipText, as set below, to carry the partner name that the click handlers
                    ' read.
                    row.AutoToolTip = False

                    ' The row stretches across the bar while the strip does not. Grip and overflow
                    ' button are hidden, so only the logo buttons and separators show in the
                    ' strip.
                    strip = New CommandBarStripElement
                    ' The strip's settings are applied before it joins the row. Every row
                    ' therefore starts with a hidden grip and a hidden overflow button.
                    strip.AutoToolTip = False
                    strip.StretchHorizontally = False
                    strip.Grip.Visibility = ElementVisibility.Hidden
                    strip.OverflowButton.Visibility = ElementVisibility.Hidden

                    ' The strip is attached to the row before the row goes onto a bar, so the
                    ' later strip.Items.Add calls fill a strip that is already on screen.
                    row.Strips.Add(strip)

                    ' desiredPartner alone picks the target bar: False fills RadCommandBar1 and
                    ' True fills RadCommandBar2. Rows are only appended here. Nothing in this
                    ' method clears either bar, so rows from an earlier call stay.
                    If Not desiredPartner Then
                        ' Both branches add the same row, already holding its strip. Only the
                        ' destination bar differs.
                        RadCommandBar1.Rows.Add(row)
                    Else
                        ' The flag also changes the wiring further down: Title buttons on this bar
                        ' also get the right-click MouseDown handler. desiredPartner therefore
                        ' affects behaviour as well as placement.
                        RadCommandBar2.Rows.Add(row)
                    End If


            End Select

            ' Name and ToolTipText take ShortName while Text takes LongName. DrawText is False, so
            ' only the logo shows unless Case Else turns the text back on.
            Dim btn As New CommandBarButton()
            ' Each pass makes a new button. A ShortName that appears twice in the list gives two
            ' buttons, with the same Name, each wired on its own.
            btn.AutoToolTip = False
            ' Name is taken from ShortName. For the Westcor spellings it is replaced further down,
            ' so that both spellings give identical buttons.
            btn.Name = info.ShortName
            btn.StretchHorizontally = True
            btn.Text = info.LongName
            ' btnLienSearch_Click and btnSurvey_Click read this value into prtnr and switch on it.
            ' It must therefore match their Case strings exactly, because Select Case string
            ' comparison is exact under VB's default Option Compare Binary.
            btn.ToolTipText = info.ShortName
            btn.DrawText = False
            ' Padding of 5 on every side keeps neighbouring logos apart even where no separator is
            ' added.
            btn.Padding = New Padding(5)

            ' Writes each ShortName to the console output as its button is built. This has no
            ' effect on the bars.
            Console.WriteLine(info.ShortName)

            ' Each Case sets Image to the 150 variant shown on the button and Tag to the 250
            ' variant of the same logo. Several ShortNames map to one logo, and a Case can list
            ' more than one spelling, so the same picture does not always mean the same vendor.
            Select Case info.ShortName
                ' Cases are tried in order with exact string matching. A ShortName that differs
                ' from every Case only in letter case or spacing falls to Case Else and gets the
                ' blank logo.
                Case "21st Century"
                    btn.Image = My.Resources._21st_century_logo_150
                    ' The click handlers read Tag back with TryCast to Image and pass it to the
                    ' dialog as its logo. The 250 variant stored here is therefore the one the
                    ' order forms receive.
                    btn.Tag = My.Resources._21st_century_logo_250
                Case "AAA Title Abstracting LLC"
                    btn.Image = My.Resources.aaa_title_abstracting_150
                    btn.Tag = My.Resources.aaa_title_abstracting_250
                Case "ABE Lien Search"
                    btn.Image = My.Resources.abe_logo_150
                    btn.Tag = My.Resources.abe_logo_250
                Case "AbramowitzPropertyResearch"
                    btn.Image = My.Resources.abramowitz_logo_150
                    btn.Tag = My.Resources.abramowitz_logo_250
                Case "Accurate Land"
                    btn.Image = My.Resources.accurate_logo_150
                    btn.Tag = My.Resources.accurate_logo_250
                Case "AccurateLienSearch"
                    btn.Image = My.Resources.accurate_lien_search_150
                    btn.Tag = My.Resources.accurate_lien_search_250
                Case "ADPlatt"
                    btn.Image = My.Resources.a_d_platt_logo_150
                    btn.Tag = My.Resources.a_d_platt_logo_250
                Case "GarbeTix"
                    btn.Image = My.Resources.garbetix_title_insur_wh_150
                    btn.Tag = My.Resources.garbetix_title_insur_wh_250
                Case "All American"
                    btn.Image = My.Resources.all_american_logo_150
                    btn.Tag = My.Resources.all_american_logo_250
                Case "Alliant National Title Insurance Company"
                    btn.Image = My.Resources.alliant_national_logo_150
                    btn.Tag = My.Resources.alliant_national_logo_250
                Case "American"
                    btn.Image = My.Resources.american_logo_150
                    btn.Tag = My.Resources.american_logo_250
                Case "AmericanLandHomeServices"
                    btn.Image = My.Resources.american_land_home_services_150
                    btn.Tag = My.Resources.american_land_home_services_250
                Case "Americas Title Corp"
                    btn.Image = My.Resources.americas_title_corp_150
                    btn.Tag = My.Resources.americas_title_corp_250
                ' Either spelling gets the same logo pair. Unlike the Westcor case further down,
                ' Name and ToolTipText keep the list's own ShortName, so a handler sees whichever
                ' spelling the list supplied.
                Case "Amtrust Title", "Amtrust"
                    btn.Image = My.Resources.amtrust_logo_150
                    btn.Tag = My.Resources.amtrust_logo_250
                Case "Ancient City Surveyors"
                    btn.Image = My.Resources.ancient_city_surveyors_150
                    btn.Tag = My.Resources.ancient_city_surveyors_250
                Case "Asap Tax and Lien"
                    btn.Image = My.Resources.asap_tax_lien_150
                    btn.Tag = My.Resources.asap_tax_lien_250
                Case "BamaSurvey"
                    btn.Image = My.Resources.bama_surveyors_150
                    btn.Tag = My.Resources.bama_surveyors_250
                Case "BasePoint Surveying"
                    btn.Image = My.Resources.basepoint_150
                    btn.Tag = My.Resources.basepoint_250
                Case "BayArea Surveying"
                    btn.Image = My.Resources.bayarea_150
                    btn.Tag = My.Resources.bayarea_250
                Case "BetterSolutionsLien"
                    btn.Image = My.Resources.better_solutions_150
                    btn.Tag = My.Resources.better_solutions_250
                Case "BradleyCox Surveying"
                    btn.Image = My.Resources.bradley_cox_150
                    btn.Tag = My.Resources.bradley_cox_250
                Case "CANDC"
                    btn.Image = My.Resources.candc_land_logo_150
                    btn.Tag = My.Resources.candc_land_logo_250
                Case "CATIC"
                    btn.Image = My.Resources.catic_logo_150
                    btn.Tag = My.Resources.catic_logo_250
                ' In the lien section, this ShortName opens the LienSearch form without its own
                ' credential check. It passes along whatever collaboration credentials are already
                ' stored.
                Case "ClearChoice"
                    btn.Image = My.Resources.clear_choice_new_150
                    btn.Tag = My.Resources.clear_choice_new_250

                Case "CoastToCoastLienSearch"
                    btn.Image = My.Resources.c2c_lien_150
                    btn.Tag = My.Resources.c2c_lien_250
                Case "C2CLienSearch"
                    btn.Image = My.Resources.JCC_Lien_150x90
                    btn.Tag = My.Resources.JCC_Lien_250x150
                Case "commonbondtitlesearch"
                    btn.Image = My.Resources.common_bond_150
                    btn.Tag = My.Resources.common_bond_250
                Case "Corporation Services Company"
                    btn.Image = My.Resources.csc_logo_150
                    btn.Tag = My.Resources.csc_logo_250
                ' This Case and the one above assign the same logo pair. The resulting buttons
                ' differ only in Name, Text and ToolTipText.
                Case "CSC"
                    btn.Image = My.Resources.csc_logo_150
                    btn.Tag = My.Resources.csc_logo_250
                Case "DatumSolutions"
                    btn.Image = My.Resources.datum_logo_150
                    btn.Tag = My.Resources.datum_logo_250
                Case "Defoor Surveying"
                    btn.Image = My.Resources.charles_rob_logo_150
                    btn.Tag = My.Resources.charles_rob_logo_250
                Case "Duss, Kenney, Safer, Hampton & Joos, P.A."
                    btn.Image = My.Resources.duss_kenney_150
                    btn.Tag = My.Resources.duss_kenney_250
                Case "Dominion Title Corporation"
                    btn.Image = My.Resources.dominion_logo_150
                    btn.Tag = My.Resources.dominion_logo_250
                Case "DSW"
                    btn.Image = My.Resources.dsw_logo_150
                    btn.Tag = My.Resources.dsw_logo_250
                Case "Durden Surveying"
                    btn.Image = My.Resources.durden_logo_150
                    btn.Tag = My.Resources.durden_logo_250
                Case "ECK"
                    btn.Image = My.Resources.eck_logo_150
                    btn.Tag = My.Resources.eck_logo_250
                ' Three separate Cases assign the elite logo pair. The ToolTipText still differs,
                ' so a click dispatches on the exact spelling and not on the logo.
                Case "Elite Property Research"
                    btn.Image = My.Resources.elite_logo_150
                    btn.Tag = My.Resources.elite_logo_250
                Case "ElitePropertyResearch"
                    btn.Image = My.Resources.elite_logo_150
                    btn.Tag = My.Resources.elite_logo_250
                Case "EliteSurvey"
                    btn.Image = My.Resources.elite_logo_150
                    btn.Tag = My.Resources.elite_logo_250
                Case "EntrustPropertyResearch"
                    btn.Image = My.Resources.entrust_logo_150
                    btn.Tag = My.Resources.entrust_logo_250
                Case "EntrustPropertyResearchTitleSearch"
                    btn.Image = My.Resources.entrust_abstrax_150
                    btn.Tag = My.Resources.entrust_abstrax_250
                Case "EPN"
                    btn.Image = My.Resources.epnLogo_150
                    btn.Tag = My.Resources.epnLogo_250
                ' In the lien section this partner is authenticated first. Because the second
                ' Select in btnLienSearch_Click has no Case for it, the click then ends in the
                ' generic e-mail form.
                Case "Exacta Lien Search"
                    btn.Image = My.Resources.exacta_logo_150
                    btn.Tag = My.Resources.exacta_logo_250
                Case "Express Lien Search"
                    btn.Image = My.Resources.express_logo_150
                    btn.Tag = My.Resources.express_logo_250
                Case "JALROVIO"
                    btn.Image = My.Resources.jalsalor_150
                    btn.Tag = My.Resources.jalsalor_250
                Case "Fidelity"
                    btn.Image = My.Resources.fidelity_logo_150
                    btn.Tag = My.Resources.fidelity_logo_250
                Case "FinancialDimensions"
                    btn.Image = My.Resources.financial_dimensions_150
                    btn.Tag = My.Resources.financial_dimensions_250
                Case "First Choice Surveying"
                    btn.Image = My.Resources.first_choice_surveying_logo_150
                    btn.Tag = My.Resources.first_choice_surveying_logo_250
                Case "First Coast Land"
                    btn.Image = My.Resources.first_coast_logo_150
                    btn.Tag = My.Resources.first_coast_logo_250
                Case "FirstChoiceSurvey"
                    btn.Image = My.Resources.first_coast_surveying_wh_150
                    btn.Tag = My.Resources.first_coast_surveying_wh_250
                Case "FirstNationalTitleSearch"
                    btn.Image = My.Resources.first_national_150
                    btn.Tag = My.Resources.first_national_250
                Case "Florida Engineering And Surveying"
                    btn.Image = My.Resources.florida_eng_surveying_150
                    btn.Tag = My.Resources.florida_eng_surveying_250
                Case "FloridaLienSearch"
                    btn.Image = My.Resources.florida_lien_search_150
                    btn.Tag = My.Resources.florida_lien_search_250
                Case "Forseti Real Estate Services"
                    btn.Image = My.Resources.tfg_logo_150
                    btn.Tag = My.Resources.tfg_logo_250
                Case "GatorLienSearch"
                    btn.Image = My.Resources.gator_lien_search_150
                    btn.Tag = My.Resources.gator_lien_search_250
                Case "Georgia Land"
                    btn.Image = My.Resources.georgia_logo_150
                    btn.Tag = My.Resources.georgia_logo_250
                Case "GTTSurveyors"
                    btn.Image = My.Resources.geomatics_150
                    btn.Tag = My.Resources.geomatics_250
                Case "HerbGruenSurvey"
                    btn.Image = My.Resources.herb_gruen_logo_150
                    btn.Tag = My.Resources.herb_gruen_logo_250
                Case "HnHSurvey"
                    btn.Image = My.Resources.h_and_h_logo_150
                    btn.Tag = My.Resources.h_and_h_logo_250
                Case "Holly's Title"
                    btn.Image = My.Resources.title_by_holly_logo_150
                    btn.Tag = My.Resources.title_by_holly_logo_250
                Case "HomeTown Title Network Lien Search"
                    btn.Image = My.Resources.hometown_title_150
                    btn.Tag = My.Resources.hometown_title_250
                Case "Ibarra Land Surveyors"
                    btn.Image = My.Resources.jia_logo_150
                    btn.Tag = My.Resources.jia_logo_250
                Case "IndependenceTitleSearch"
                    btn.Image = My.Resources.independence_title_150
                    btn.Tag = My.Resources.independence_title_250
                Case "IndusAbstract"
                    btn.Image = My.Resources.indus_abstract_150
                    btn.Tag = My.Resources.indus_abstract_250
                ' Both spellings appear in btnLienSearch_Click's authentication list and in its
                ' LienSearch case. Either one therefore authenticates and opens the same form,
                ' with its own spelling passed as the partner.
                Case "Integrity Lien Search", "ILS"
                    btn.Image = My.Resources.integrity_logo_150
                    btn.Tag = My.Resources.integrity_logo_250
                Case "TalveRia"
                    btn.Image = My.Resources.search_connect_150
                    btn.Tag = My.Resources.search_connect_250
                Case "SearchConnect"
                    btn.Image = My.Resources.search_connect_150
                    btn.Tag = My.Resources.search_connect_250
                Case "Ireland Surveying"
                    btn.Image = My.Resources.ireland_surveying_150
                    btn.Tag = My.Resources.ireland_surveying_250
                Case "KATitle"
                    btn.Image = My.Resources.K_A_LOGO_150
                    btn.Tag = My.Resources.K_A_LOGO_250
                Case "LA Land"
                    btn.Image = My.Resources.la_land_logo_150
                    btn.Tag = My.Resources.la_land_logo_250
                Case "LakeRidge Surveying"
                    btn.Image = My.Resources.lakeridge_150
                    btn.Tag = My.Resources.lakeridge_250
                Case "LandTech Associates Survey"
                    btn.Image = My.Resources.landtech_assoc_150
                    btn.Tag = My.Resources.landtech_assoc_250
                Case "LandTechSurvey"
                    btn.Image = My.Resources.landtech_surveying_150
                    btn.Tag = My.Resources.landtech_surveying_250
                Case "LandTecSurvey"
                    btn.Image = My.Resources.landtec_surveying_and_lien_150
                    btn.Tag = My.Resources.landtec_surveying_and_lien_250
                Case "Lebron Group"
                    btn.Image = My.Resources.lebron_logo_150
                    btn.Tag = My.Resources.lebron_logo_250
                Case "Lien-Lien Search"
                    btn.Image = My.Resources.lien_lien_logo_150
                    btn.Tag = My.Resources.lien_lien_logo_250
                Case "Lien One"
                    btn.Image = My.Resources.lien_one_logo_150
                    btn.Tag = My.Resources.lien_one_logo_250
                Case "LienSearchNation"
                    btn.Image = My.Resources.lien_search_nation_150
                    btn.Tag = My.Resources.lien_search_nation_250
                Case "LienSearchesPlus"
                    btn.Image = My.Resources.lsp_logo_150
                    btn.Tag = My.Resources.lsp_logo_250
                Case "LienSearchPro"
                    btn.Image = My.Resources.lien_search_pro_150
                    btn.Tag = My.Resources.lien_search_pro_250
                Case "LienSimple"
                    btn.Image = My.Resources.lien_simple_150
                    btn.Tag = My.Resources.lien_simple_250
                Case "LienSweeper"
                    btn.Image = My.Resources.lien_sweeper_logo_150
                    btn.Tag = My.Resources.lien_sweeper_logo_250
                Case "LienWrite"
                    btn.Image = My.Resources.lien_write_250
                    btn.Tag = My.Resources.lien_write_250
                Case "Lightning Lien Letters"
                    btn.Image = My.Resources.lightning_logo_150
                    btn.Tag = My.Resources.lightning_logo_250
                Case "LMSurveying"
                    btn.Image = My.Resources.landmark_logo_150
                    btn.Tag = My.Resources.landmark_logo_250
                Case "Long Surveying"
                    btn.Image = My.Resources.long_survey_logo_150
                    btn.Tag = My.Resources.long_survey_logo_250
                Case "MasterTaxandLien"
                    btn.Image = My.Resources.master_lien_solutions_150
                    btn.Tag = My.Resources.master_lien_solutions_250
                ' In the survey section, this partner and TargetSurvey go through up to three
                ' credential attempts. After that they open the generic e-mail form, which
                ' receives no credentials.
                Case "ME Land"
                    btn.Image = My.Resources.meland_logo_150
                    btn.Tag = My.Resources.meland_logo_250
                Case "NATIC"
                    btn.Image = My.Resources.doma_white_150
                    btn.Tag = My.Resources.doma_white_250
                Case "NationalConsumerTitleInsuranceCompany"
                    btn.Image = My.Resources.national_consumer_logo_150
                    btn.Tag = My.Resources.national_consumer_logo_250
                Case "NationalLienSearch"
                    btn.Image = My.Resources.national_lien_search_150
                    btn.Tag = My.Resources.national_lien_search_250
                ' In the lien section this partner opens LienSearchNTS directly. It is not in the
                ' first authentication list, so no collaboration credentials are fetched or
                ' passed.
                Case "NetworkTransactionSolutions"
                    btn.Image = My.Resources.nts_notary_150__1_
                    btn.Tag = My.Resources.nts_notary_250__1_
                Case "NexGen Surveying"
                    btn.Image = My.Resources.nex_gen_logo_150
                    btn.Tag = My.Resources.nex_gen_logo_250
                Case "North West Florida"
                    btn.Image = My.Resources.northwest_florida_logo_150
                    btn.Tag = My.Resources.northwest_florida_logo_250
                Case "OldRepublicTitleSearch"
                    btn.Image = My.Resources.old_republic_logo_150
                    btn.Tag = My.Resources.old_republic_logo_250
                Case "One-Step Lien"
                    btn.Image = My.Resources.one_step_logo_150
                    btn.Tag = My.Resources.one_step_logo_250
                Case "Online Land Surveyors"
                    btn.Image = My.Resources.online_land_150
                    btn.Tag = My.Resources.online_land_250
                Case "OptimalSolutions"
                    btn.Image = My.Resources.optimal_point_solutions_logo_150
                    btn.Tag = My.Resources.optimal_point_solutions_logo_250
                Case "Packard Survey"
                    btn.Image = My.Resources.packard_surveying_150
                    btn.Tag = My.Resources.packard_surveying_250
                ' In the lien section this ShortName gets one authentication and up to two
                ' credential changes before the LienSearch form opens. The order form closes if
                ' all three fail.
                Case "PDR"
                    btn.Image = My.Resources.realres_logo_Wh_150
                    btn.Tag = My.Resources.realres_logo_Wh_250
                Case "Perdido Title"
                    btn.Image = My.Resources.perdido_title_150
                    btn.Tag = My.Resources.perdido_title_250
                Case "PorterLSSurvey"
                    btn.Image = My.Resources.charles_porter_150
                    btn.Tag = My.Resources.charles_porter_250
                Case "Precedent"
                    btn.Image = My.Resources.precedent_logo_150
                    btn.Tag = My.Resources.precedent_logo_250
                Case "Precision Abstracts, LLC"
                    btn.Image = My.Resources.precision_logo_150
                    btn.Tag = My.Resources.precision_logo_250
                Case "TropicalResearch"
                    btn.Image = My.Resources.tropical_research_wh_150
                    btn.Tag = My.Resources.tropical_research_wh_250
                Case "Prisma Land Surveyors"
                    btn.Image = My.Resources.prisma_land_surveyors_150
                    btn.Tag = My.Resources.prisma_land_surveyors_250
                ' A lien click on this button is renamed to PropLogix and opens the same PropLogix
                ' form as the next Case. In the survey section only the exact name PropLogix has
                ' its own Case, so this spelling goes to the e-mail form there.
                Case "ProLienSearch"
                    btn.Image = My.Resources.proplogix_new_wh_150
                    btn.Tag = My.Resources.proplogix_new_wh_250
                Case "PropLogix"
                    btn.Image = My.Resources.proplogix_new_wh_150
                    btn.Tag = My.Resources.proplogix_new_wh_250
                Case "Rapid Liens"
                    btn.Image = My.Resources.rapid_logo_150
                    btn.Tag = My.Resources.rapid_logo_250
                Case "RapidTaxAndLien"
                    btn.Image = My.Resources.rapid_tax_lien_150
                    btn.Tag = My.Resources.rapid_tax_lien_250
                Case "RayThompsonSurvey"
                    btn.Image = My.Resources.ray_thompson_logo_150
                    btn.Tag = My.Resources.ray_thompson_logo_250
                Case "Real Title Research"
                    btn.Image = My.Resources.real_title_research_logo_150
                    btn.Tag = My.Resources.real_title_research_logo_250
                Case "Reconveyanceexperts"
                    btn.Image = My.Resources.reconveyance_experts_150
                    btn.Tag = My.Resources.reconveyance_experts_250
                Case "RedVisionTitleSearch"
                    btn.Image = My.Resources.red_vision_logo_150
                    btn.Tag = My.Resources.red_vision_logo_250
                Case "Reliable Lien Search"
                    btn.Image = My.Resources.reliable_logo_150
                    btn.Tag = My.Resources.reliable_logo_250
                Case "Reliable Lien Survey"
                    btn.Image = My.Resources.reliable_logo_150
                    btn.Tag = My.Resources.reliable_logo_250
                Case "ReliableLandSurveying"
                    btn.Image = My.Resources.reliable_land_surveying_150
                    btn.Tag = My.Resources.reliable_land_surveying_250
                Case "reQuire"
                    btn.Image = My.Resources.require_logo_150
                    btn.Tag = My.Resources.require_logo_250

                Case "Lakeview Surveying"
                    btn.Image = My.Resources.robert_curtis_logo_150
                    btn.Tag = My.Resources.robert_curtis_logo_250
                Case "Sarasota Surveying"
                    btn.Image = My.Resources.sarasota_survey_logo_150
                    btn.Tag = My.Resources.sarasota_survey_logo_250
                Case "Scalice Land Surveying"
                    btn.Image = My.Resources.scalice_logo_150
                    btn.Tag = My.Resources.scalice_logo_250
                Case "Silver Leaf Lien"
                    btn.Image = My.Resources.silver_leaf_lien_150
                    btn.Tag = My.Resources.silver_leaf_lien_250
                Case "Silver Leaf Survey"
                    btn.Image = My.Resources.silver_leaf_survey_150
                    btn.Tag = My.Resources.silver_leaf_survey_250
                Case "Simplifile"
                    btn.Image = My.Resources.Simplifile_150
                    btn.Tag = My.Resources.Simplifile_250
                ' In the lien section this partner is authenticated in the first Select. After
                ' that it opens SkyLineLienSearch, with the button's tooltip as the partner.
                Case "Skyline Lien Search"
                    btn.Image = My.Resources.skyline_lien_search_150
                    btn.Tag = My.Resources.skyline_lien_search_250
                Case "South Ridge Abstract & Title Inc."
                    btn.Image = My.Resources.south_ridge_150
                    btn.Tag = My.Resources.south_ridge_250
                Case "SriVen"
                    btn.Image = My.Resources.sriven_logo_150
                    btn.Tag = My.Resources.sriven_logo_250
                Case "Sytato"
                    btn.Image = My.Resources.sytato_logo_wh_150
                    btn.Tag = My.Resources.sytato_logo_wh_250
                Case "Suarez"
                    btn.Image = My.Resources.suarez_logo_150
                    btn.Tag = My.Resources.suarez_logo_250
                Case "SuperiorSearches"
                    btn.Image = My.Resources.superior_searches_150
                    btn.Tag = My.Resources.superior_searches_250
                Case "Surmite"
                    btn.Image = My.Resources.sur_mite_logo_150
                    btn.Tag = My.Resources.sur_mite_logo_250
                ' This partner reuses the exacta logo pair. In the survey section its click shows
                ' no dialog: it hides the form, calls SendExactaOrder and closes.
                Case "SurveyStars"
                    btn.Image = My.Resources.exacta_logo_150
                    btn.Tag = My.Resources.exacta_logo_250
                Case "SwerdloffPerrySurvey"
                    btn.Image = My.Resources.perry_surveying_150
                    btn.Tag = My.Resources.perry_surveying_250
                ' A survey click on this button checks credentials and then falls through to the
                ' e-mail form. The credentials obtained are not handed to that form.
                Case "TargetSurvey"
                    btn.Image = My.Resources.target_survey_150
                    btn.Tag = My.Resources.target_survey_250
                Case "TheFund"
                    btn.Image = My.Resources.the_fund_logo_150
                    btn.Tag = My.Resources.the_fund_logo_250
                Case "TheSearchSquare"
                    btn.Image = My.Resources.the_search_square_150
                    btn.Tag = My.Resources.the_search_square_250
                Case "Titan"
                    btn.Image = My.Resources.titan_land_surveying_150
                    btn.Tag = My.Resources.titan_land_surveying_250
                Case "Title Resources Guaranty Company"
                    btn.Image = My.Resources.title_resources_150
                    btn.Tag = My.Resources.title_resources_250
                Case "TitleWave"
                    btn.Image = My.Resources.title_wave_150
                    btn.Tag = My.Resources.title_wave_250
                Case "Title Support"
                    btn.Image = My.Resources.title_support_fl_wh_150
                    btn.Tag = My.Resources.title_support_fl_wh_250
                Case "TitleWrite"
                    btn.Image = My.Resources.titlewrite_logo_150
                    btn.Tag = My.Resources.titlewrite_logo_250
                ' Both spellings share one logo pair. btnLienSearch_Click lists only TargetLien,
                ' so a TLS button in the lien section goes to its Case Else e-mail form instead.
                Case "TLS", "TargetLien"
                    btn.Image = My.Resources.target_lien_150
                    btn.Tag = My.Resources.target_lien_250
                Case "Tracers Lien"
                    btn.Image = My.Resources.tracers_lien_150
                    btn.Tag = My.Resources.tracers_lien_250
                Case "Total Tax and Lien"
                    btn.Image = My.Resources.total_logo_150
                    btn.Tag = My.Resources.total_logo_250
                Case "VedicInc"
                    btn.Image = My.Resources.vedic_inc_150
                    btn.Tag = My.Resources.vedic_inc_250
                Case "Vision Land"
                    btn.Image = My.Resources.vision_land_logo_150
                    btn.Tag = My.Resources.vision_land_logo_250
                Case "VisioNet"
                    btn.Image = My.Resources.visionet_150
                    btn.Tag = My.Resources.visionet_250
                Case "Voelker"
                    btn.Image = My.Resources.voelker_logo_150
                    btn.Tag = My.Resources.voelker_logo_250
                ' Both spellings end up with the same Name, Text and ToolTipText. These override
                ' the ShortName and LongName values set above, so code reading the button sees one
                ' identity for either value.
                Case "WestcorTitleSearch", "WestCor"
                    btn.Name = "WestcorTitleSearch"
                    btn.Text = "WestcorTitleSearch"
                    btn.ToolTipText = "WestcorTitleSearch"
                    ' The Westcor overrides above run before the images are set. Every property of
                    ' the button is therefore final once this Case ends.
                    btn.Image = My.Resources.westcor_logo_150
                    btn.Tag = My.Resources.westcor_logo_250
                Case "WFGTitleSearch"
                    btn.Image = My.Resources.wfg_logo_150
                    btn.Tag = My.Resources.wfg_logo_250
                Case "Williams Surveying"
                    btn.Image = My.Resources.williams_logo_150
                    btn.Tag = My.Resources.williams_logo_250
                Case "WriteOnTimeTitle"
                    btn.Image = My.Resources.write_on_time_logo_150
                    btn.Tag = My.Resources.write_on_time_logo_250
                Case "WriteOnTitle"
                    btn.Image = My.Resources.write_on_title_logo_150
                    btn.Tag = My.Resources.write_on_title_logo_250
                Case "Platinum Filings"
                    btn.Image = My.Resources.platinum_filings_150
                    btn.Tag = My.Resources.platinum_filings_250
                Case "TalveRia & Settlement Services"
                    btn.Image = My.Resources.investment_title_settlement_150
                    btn.Tag = My.Resources.investment_title_settlement_250
                Case "ProLienPro"
                    btn.Image = My.Resources.prolienpro_logo_150
                    btn.Tag = My.Resources.prolienpro_logo_250
                Case "FormTechSurvey"
                    btn.Image = My.Resources.form_tech_150
                    btn.Tag = My.Resources.form_tech_250
                Case "Lienly"
                    btn.Image = My.Resources.lienly_logo_150
                    btn.Tag = My.Resources.lienly_logo_250
                Case "CamsonCrownCapital"
                    btn.Image = My.Resources.camson_crown_150
                    btn.Tag = My.Resources.camson_crown_250

                Case "FedEx"
                    btn.Image = My.Resources.fedex_logo_wh_150
                    btn.Tag = My.Resources.fedex_logo_wh_250

                Case "UPS"
                    btn.Image = My.Resources.ups_logo_wh_150
                    btn.Tag = My.Resources.ups_logo_wh_250

                ' A ShortName with no Case here still gets a button. It shows the blank logo, and
                ' DrawText is turned back on, so the LongName appears as text. Showing a vendor's
                ' own logo takes a Case here and a matching 150 and 250 resource pair.
                Case Else
                    ' Tag still gets a real Image here. TryCast in the click handlers then yields
                    ' the blank logo rather than Nothing.
                    btn.Image = My.Resources.Blank_150
                    btn.Tag = My.Resources.Blank_250
                    btn.DrawText = True
            End Select

            ' The button goes in before its separator, so the separator follows it within the same
            ' strip.
            strip.Items.Add(btn)

            ' The click handler depends on the form's SelectedSection at the time of the call, not
            ' on the partner. If the section is not listed here, no click handler is attached to
            ' the button.
            Select Case SelectedSection
                ' AddHandler runs once per newly made button, so within one call each button gets
                ' exactly one Click handler. Which handler depends on the section current at that
                ' moment.
                Case "Lien"
                    ' On success, btnLienSearch_Click hides this form, shows a modal order dialog
                    ' and then closes the form.
                    AddHandler btn.Click, AddressOf btnLienSearch_Click
                Case "Survey"
                    ' btnSurvey_Click sends the partners it does not single out to the generic
                    ' e-mail form.
                    AddHandler btn.Click, AddressOf btnSurvey_Click
                Case "Title"
                    ' On the main bar, Title buttons respond to Click only. The desired-partner
                    ' bar adds the right-click handler on the next line.
                    AddHandler btn.Click, AddressOf btnTitleSearch_Click
                    ' Only Title buttons on the desired-partner bar also get a MouseDown handler.
                    ' Buttons for other sections, and Title buttons on RadCommandBar1, get Click
                    ' alone.
                    If desiredPartner Then AddHandler btn.MouseDown, AddressOf btnTitleSearch_MouseDown
                Case "eRecording"
                    AddHandler btn.Click, AddressOf btnErecording_Click
                Case "PaymentTracking"
                    AddHandler btn.Click, AddressOf btnPaymentTracking_Click
                ' These two section names share one handler, so the same method runs for buttons
                ' built under either section.
                Case "TitleCurative", "DocumentDeed"
                    AddHandler btn.Click, AddressOf btnTitleCurative_Click

                Case "TaxCertificate"
                    AddHandler btn.Click, AddressOf btnTaxCertificate_Click

                Case "Remittance"
                    AddHandler btn.Click, AddressOf btnRemittance_Click

                Case "Patriot"
                    AddHandler btn.Click, AddressOf btnPatriotSearch_Click

                Case "Shipping"
                    AddHandler btn.Click, AddressOf btnShippingLabels_Click

            End Select

            ' The list holds every position except the last of each seven (7, 14, and so on up to
            ' 70). A separator therefore goes between buttons inside a row and never after a row's
            ' final button. Positions from 71 up are not listed, so the row begun at 71 gets no
            ' separators at all.
            Select Case x
                ' separator after each button that is not the last of its row
                Case 1, 2, 3, 4, 5, 6, 8, 9, 10, 11, 12, 13, 15, 16, 17, 18, 19, 20, 22, 23, 24, 25, 26, 27, 29, 30, 31, 32, 33, 34, 36, 37, 38, 39, 40, 41, 43, 44, 45, 46, 47, 48, 50, 51, 52, 53, 54, 55, 57, 58, 59, 60, 61, 62, 64, 65, 66, 67, 68, 69

                    ' The last partner in the list never gets a trailing separator, even when its
                    ' row is short. With 10 partners, row one has separators after 1 to 6. Row two
                    ' holds 8, 9 and 10, with separators after 8 and 9 only.
                    If x <> partners.Count Then
                        ' A separator is only considered for positions in the list above. With
                        ' exactly seven partners, x = 7 is not listed, so the Count check only
                        ' matters for a list that ends partway through a row.
                        Dim separatorButton As New CommandBarSeparator
                        ' The separator joins the same strip as the button before it. A full row
                        ' therefore holds 13 items: seven buttons and six separators.
                        strip.Items.Add(separatorButton)

                    End If

            End Select


        Next

        ' Puts the form's scroll back to the top left once all new rows are in place.
        AutoScrollPosition = New Point(0, 0)

    End Sub
#End Region

#End Region

End Class
