namespace services.rennomex.com.entity.agentnet.v2._0
{
    #region Global Variables

    public partial class ABSTRACTORInfo
    {
    }

    public partial class AGENTNET_ACCESS_INFO
    {
    }

    public partial class AGENTNET_ACCESSTYPE
    {
    }

    public partial class AGENTNET_ACTIONRESULT
    {
    }

    public partial class AGENTNET_ADDITIONAL_QUESTIONS
    {
    }

    public partial class AGENTNET_ASSIGN_USERS
    {
    }

    public partial class AGENTNET_AVAILABLE_SERVICES
    {
    }

    public partial class AGENTNET_AVAILABLESERVICES_Ex
    {
    }

    public partial class AGENTNET_BCUSERTYPES
    {
    }

    public partial class AGENTNET_BROKERAGE
    {
    }

    public partial class AGENTNET_BROKERAGES
    {
    }

    public partial class AGENTNET_CALCULATIONSNOTES
    {
    }

    public partial class AGENTNET_CHECK_POOL_BALANCES_INFO
    {
    }

    public partial class AGENTNET_CONTACT
    {
    }

    public partial class AGENTNET_CONTACTINFOFOR
    {
    }

    public partial class AGENTNET_CONTACTS
    {
    }
    
    public partial class AGENTNET_COPY_RATEBOOK_REQUEST
    {
    }

    public partial class AGENTNET_CREATEPOLICYNOTICE
    {
    }

    public partial class AGENTNET_CREATEPRELIMINARYREPORT
    {
    }

    public partial class AGENTNET_CREDITENTITY
    {
    }

    public partial class AGENTNET_DEPARTMENTS
    {
    }

    public partial class AGENTNET_ERRORLOG
    {
    }

    public partial class AGENTNET_ERRORLOGMSGTYPE
    {
    }

    public partial class AGENTNET_FEEPOLICYINFO
    {
    }

    public partial class AGENTNET_FEESVALIDATIONRESPONSE
    {
    }

    public partial class AGENTNET_FIDUCIARYINFO
    {
    }

    public partial class AGENTNET_FILE_CONTACTS_EX_100
    {
    }

    public partial class AGENTNET_FILE_CONTROLS
    {
    }

    public partial class AGENTNET_FILEINFO
    {
    }

    public partial class AGENTNET_FILEACTIONSTATUS
    {
    }

    public partial class AGENTNET_FILEBUYERPROPOSEDINSURED
    {
    }

    public partial class AGENTNET_FILEEXTENSIONLIST
    {
    }

    public partial class AGENTNET_FILELENDERPROPOSEDINSURED
    {
    }

    public partial class AGENTNET_FILEPROPOSEDINSURED
    {
    }

    public partial class AGENTNET_FILEPROPOSEDINSUREDLEGALDESCRIPTIONS
    {
    }

    public partial class AGENTNET_FILESELLERPROPOSEDINSURED
    {
    }

    public partial class AGENTNET_FILESTATUS
    {
    }

    public partial class AGENTNET_FIRMINFO
    {
    }

    public partial class AGENTNET_FIRMLISTBYUSER
    {
    }

    public partial class AGENTNET_FIRMSERVICE
    {
    }

    public partial class AGENTNET_FIRMSERVICES
    {
    }

    public partial class AGENTNET_FORMTYPES
    {
    }

    public partial class AGENTNET_FUNDING_SEARCH_INFO
    {
    }

    public partial class AGENTNET_FUND_CONFIRMATION_REQUEST
    {
    }

    public partial class AGENTNET_FUND_CONFIRMATION_RESPONSE
    {
    }

    public partial class AGENTNET_GEOGRAPHICALLIMIT
    {
    }

    public partial class AGENTNET_GETDOCUMENT_INFO
    {
    }

    public partial class AGENTNET_IMAGEDOCUMENT
    {
    }

    public partial class AGENTNET_INDIVIDUALPURCHASEPRICERESPONSE
    {
    }

    public partial class AGENTNET_LIABILITYPARTIES
    {
    }

    public partial class AGENTNET_LIST
    {
    }

    public partial class AGENTNET_mediaContent
    {
    }

    public partial class AGENTNET_MEDIAIMAGE
    {
    }

    public partial class AGENTNET_MISMO_REQUEST
    {
    }

    public partial class AGENTNET_MISMO_RESPONSE
    {
    }

    public partial class AGENTNET_NAME_VALUE
    {
    }

    public partial class AGENTNET_NAME_VALUES
    {
    }

    public partial class AGENTNET_NOTES
    {
    }

    public partial class AGENTNET_NOTIFYLIST
    {
    }

    public partial class AGENTNET_ORIGINALPOLICY
    {
    }

    public partial class AGENTNET_ORIGINALPOLICYINFO
    {
    }

    public partial class AGENTNET_PARTIES
    {
    }

    public partial class AGENTNET_POLICYINFO
    {
    }

    public partial class AGENTNET_POLICYLIST
    {
    }

    public partial class AGENTNET_POLICYLIST_REQUEST
    {
    }

    public partial class AGENTNET_PREVIEWRATEBOOK_REQUEST
    {
    }

    public partial class AGENTNET_PRICE_BY_CPL_REQUEST
    {
    }

    public partial class AGENTNET_PRICING_RESPONSE
    {
    }

    public partial class AGENTNET_PROCESS_FUNDS_EFT_INFO
    {
    }

    public partial class AGENTNET_PROCESS_FUNDS_RESULT_INFO
    {
    }

    public partial class AGENTNET_PRODUCTFILE_INFO
    {
    }

    public partial class AGENTNET_PRODUCT
    {
    }

    public partial class AGENTNET_PRODUCT_BUYER_PROPOSEDINSUREDS
    {
    }

    public partial class AGENTNET_PRODUCT_CALCULATIONSNOTES
    {
    }

    public partial class AGENTNET_PRODUCT_CPL_INFO
    {
    }

    public partial class AGENTNET_PRODUCT_CPL_PDF_INFO
    {
    }

    public partial class AGENTNET_PRODUCT_ENDORSEMENTS_PDFINFO
    {
    }

    public partial class AGENTNET_PRODUCT_GET_LIST_MENU_DATA
    {
    }

    public partial class AGENTNET_PRODUCT_GET_NOTE_DEFAULT_SETTING
    {
    }

    public partial class AGENTNET_PRODUCT_ISSUE_POLICY_REQUEST
    {
    }

    public partial class AGENTNET_PRODUCT_LENDER_PROPOSEDINSUREDS
    {
    }

    public partial class AGENTNET_PRODUCT_LEVEL1_REFERENCEDATA
    {
    }

    public partial class AGENTNET_PRODUCT_LEVEL2_DATA
    {
    }

    public partial class AGENTNET_PRODUCT_LEVEL3_DATA
    {
    }

    public partial class AGENTNET_PRODUCT_LEVEL4_DATA
    {
    }

    public partial class AGENTNET_PRODUCT_LIABILITYPARTIES
    {
    }

    public partial class AGENTNET_PRODUCT_LIST
    {
    }

    public partial class AGENTNET_PRODUCT_MISMO_REQUEST
    {
    }

    public partial class AGENTNET_PRODUCT_NOTIFYLIST
    {
    }

    public partial class AGENTNET_PRODUCT_OPENFILE
    {
    }

    public partial class AGENTNET_PRODUCT_ORIGINAL_POLICYINFO
    {
    }

    public partial class AGENTNET_PRODUCT_PARENT_COMPANY_INFO
    {
    }

    public partial class AGENTNET_PRODUCT_PARTIES
    {
    }

    public partial class AGENTNET_PRODUCT_POLICYINFO
    {
    }

    public partial class AGENTNET_PRODUCT_POLICYLIST
    {
    }

    public partial class AGENTNET_PRODUCT_PROCESS_CPL_OPTIONS
    {
    }

    public partial class AGENTNET_PRODUCT_PROCESS_POLICY_OBJECTS
    {
    }

    public partial class AGENTNET_PRODUCT_PROPOSEDINSURED
    {
    }

    public partial class AGENTNET_PRODUCT_SELLER_PROPOSEDINSUREDS
    {
    }

    public partial class AGENTNET_PRODUCT_SERVICE_CALL_STATUS_RESPONSE
    {
    }

    public partial class AGENTNET_PRODUCT_TRANSACTION_MASTER_FILTER
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_BROWSEDOCUMENTINFO
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_DEAL
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_DEALS
    {
    }    

    public partial class AGENTNET_PRODUCT_UNDERWRITING_MASTERFILESINFO
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_MASTERLIST
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_MASTERLISTINFO
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_REQUEST
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_RESPONSE
    {
    }

    public partial class AGENTNET_PRODUCT_UNDERWRITING_STATUS
    {
    }

    public partial class AGENTNET_PRODUCT_UPDATE_LIST
    {
    }

    public partial class AGENTNET_PRODUCTTITLESTRUCTURES
    {
    }

    public partial class AGENTNET_PURCHASEPRICES
    {
    }

    public partial class AGENTNET_QUICKPRELIMIMNARYREPORTINFO
    {
    }

    public partial class AGENTNET_RATEBOOK
    {
    }

    public partial class AGENTNET_RATEBOOK_PDF
    {
    }

    public partial class AGENTNET_RATEBOOK_PDFS
    {
    }

    public partial class AGENTNET_RATE_AGENT_REQUEST
    {
    }

    public partial class AGENTNET_RATE_AGENT_RESPONSE
    {
    }

    public partial class AGENTNET_RATE_AGENTS_REQUEST
    {
    }

    public partial class AGENTNET_RATE_AGENTS_RESPONSE
    {
    }

    public partial class AGENTNET_RATE_STATE_INFO_REQUEST
    {
    }

    public partial class AGENTNET_RATE_STATE_INFO_RESPONSE
    {
    }

    public partial class AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT
    {
    }

    public partial class AGENTNET_RECORDING_USER_INFO_REQUEST
    {
    }

    public partial class AGENTNET_RECORDING_USER_INFO_RESPONSE
    {
    }

    public partial class AGENTNET_RETURN_VALUE
    {
    }

    public partial class AGENTNET_RETURN_VALUE_EX
    {
    }

    public partial class AGENTNET_RETURN_VALUE_RECORDS
    {
    }

    public partial class AGENTNET_REVERSE_FUND_RESPONSE
    {
    }

    public partial class AGENTNET_SERVICECHECK
    {
    }

    public partial class AGENTNET_SOURCEFILE
    {
    }
    
    public partial class AGENTNET_SOURCEFILENO
    {
    }

    public partial class AGENTNET_STREAM
    {
    }

    public partial class AGENTNET_SUBFILED_TO_TRANSACTION_REQUEST
    {
    }

    public partial class AGENTNET_TAX_STATUS_INFO_REQUEST
    {
    }

    public partial class AGENTNET_TAX_STATUS_INFO_RESPONSE
    {
    }

    public partial class AGENTNET_TEAMMEMBER_ACCESS_EXTENSIONS
    {
    }

    public partial class AGENTNET_TITLERELATEDPARTYREQUEST
    {
    }

    public partial class AGENTNET_UD_CONTACT_INFO
    {
    }

    public partial class AGENTNET_UD_PHONE_DETAILS
    {
    }

    public partial class AGENTNET_UD_COMPANY
    {
    }

    public partial class AGENTNET_UD_SEND_COMPLAINT
    {
    }

    public partial class AGENTNET_UPDATE_EFT_INFO_REQUEST
    {
    }

    public partial class AGENTNET_USER
    {
    }

    public partial class AGENTNET_USERS
    {
    }

    public partial class AGENTNET_USERTYPE
    {
    }

    public partial class AGENTNET_VALIDATED_FILE_ADDRESS_RESPONSE
    {
    }

    public partial class AGENTNET_VALIDATED_FILE_ADDRESSES_REQUEST
    {
    }

    public partial class AGENTNET_VALIDATED_FILE_ADDRESSES_RESPONSE
    {
    }

    public partial class AGENTNET_VALIDATED_FIRM_ADDRESSES_RESPONSE_OLD
    {
    }

    public partial class AGENTNET_VALIDATED_FIRM_ADDRESSES_REQUEST
    {
    }

    public partial class AGENTNET_VALIDATEINFORMATION
    {
    }

    public partial class AGENTNET_VALIDATEPRODUCT
    {
    }

    public partial class BaseDataContract
    {
    }

    public partial class CANCELORDERINFO
    {
    }

    public partial class CANCELORDERRESPONSE
    {
    }

    public partial class ENCRYPTIONINFO
    {
    }

    public partial class RENNOMEX_COMPLAINT_COMPANY_DATA
    {
    }

    public partial class RENNOMEX_COMPLAINT_DIVISION_ASSIGNED_DATA
    {
    }

    public partial class RENNOMEX_FILENUMBER
    {
    }

    public partial class RENNOMEX_REQUIREMENT_HOLDER_DOCUMENTATION
    {
    }

    public partial class RENNOMEX_TITLE_SOLUTION
    {
    }

    public partial class RENNOMEX_TITLE_SOLUTIONS
    {
    }

    public partial class RENNOMEX_GLOBAL_INSURE_USER
    {
    }

    public partial class RENNOMEX_GLOBAL_INSURE_USER_REQUEST
    {
    }

    public partial class RENNOMEX_GLOBAL_INSURE_USER_RESPONSE
    {
    }

    public partial class RENNOMEX_TITLE_XCHANGE_USER
    {
    }

    public partial class RENNOMEX_TITLE_XCHANGE_USER_REQUEST
    {
    }

    public partial class RENNOMEX_TITLE_XCHANGE_USER_RESPONSE
    {
    }

    public partial class FORMESCROWACCTPDFINFO
    {
    }

    public partial class FORMTYPES
    {
    }

    public partial class FUNDINGRESPONSE
    {
    }

    public partial class FUNDINGSEARCHINFO
    {
    }

    public partial class GENERAL_JOB_OUTPUT
    {
    }

    public partial class HUGHES_ONLINE_PRODUCT_RESPONSE
    {
    }

    public partial class INDIVIDUAL_PURCHASE_PRICE_REQUEST
    {
    }

    public partial class LENDER_REFERENCE_NOTES_INFO
    {
    }

    public partial class LENDERLIST
    {
    }

    public partial class MASTERFILESINFO
    {
    }

    public partial class MEDIAIMAGE
    {
    }

    public partial class MIFILE
    {
    }

    public partial class MILESTONE_TRANSACTION
    {
    }

    public partial class MILESTONE_TRANSACTIONS
    {
    }

    public partial class OPENFILERESPONSE
    {
    }

    public partial class OPENFILERESPONSE_V200
    {
    }

    public partial class POLICIES
    {
    }

    public partial class POLICYINFO
    {
    }

    public partial class POLICYLIST
    {
    }

    public partial class PREPAREDFORINFO
    {
    }

    public partial class PRICE_BY_CPL_RESPONSE
    {
    }

    public partial class PRICING_REQUEST
    {
    }

    public partial class PROCESS_FUNDS_EFT_REQUEST
    {
    }

    public partial class PROCESS_FUNDS_RESPONSE
    {
    }

    public partial class PROCESS_FUNDS_RESULT_INFO
    {
    }

    public partial class PRODUCT
    {
    }

    public partial class PRODUCTS
    {
    }

    public partial class PRODUCTTYPECD
    {
    }

    public partial class PRODUCTVALIDATERESPONSE
    {
    }

    public partial class PRODUCTVALIDATIONRESPONSE
    {
    }

    public partial class SEARCHCOMPANIES
    {
    }

    public partial class SEARCHFIRMS
    {
    }

    public partial class SERVICECHECKLIST
    {
    }

    public partial class SIGN_URL_GENERATION_INFO
    {
    }

    public partial class SIGN_URL_GENERATION_OUTPUT
    {
    }

    public partial class STATES
    {
    }

    public partial class STATUS
    {
    }

    public partial class TAX_STATUS_INFO_RESPONSE
    {
    }

    public partial class TITLEINFO
    {
    }

    public partial class TITLESUPPORTINFO
    {
    }

    public partial class TRANSACTION_GET_LIST_EX_RESPONSE
    {
    }

    public partial class TRANSACTION_MASTER_GET_LIST_EX_RESPONSE
    {
    }

    public partial class TRANSACTION_OPTIONS_EX_RESPONSE
    {
    }
    
    public partial class UD_NATIVE_AMERICAN_LANDS
    {
    }

    public partial class UNDERWRITINGINFO
    {
    }

    public partial class UNDERWRITINGLIST
    {
    }

    public partial class UNDERWRITINGRESPONSE
    {
    }

    public partial class UNDERWRITINGSTATUS
    {
    }

    public partial class UPDATE_EFT_INFO_RESPONSE
    {
    }

    public partial class USERINFOBASICS_REQUEST
    {
    }

    public partial class USERINFOBASICS_RESPONSE
    {
    }

    public partial class WSFILEINFO
    {
    }
    #endregion
}
