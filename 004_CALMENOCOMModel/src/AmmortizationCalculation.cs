using System;
using System.EnterpriseServices;
using CALMENO.COM.Model.Interface;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    /// <summary>
    /// AmmortizationCalculationClass.
    /// </summary>
    [Guid("88888887-ABCD-458c-AB4C-B14AF7283A6C")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class AmmortizationCalculation : ServicedComponent, IAmmortizationCalculation
    {
        #region Constructor
        /// <summary>
        /// Initializes a new instance of the <see cref="AmmortizationCalculation" /> class.
        /// </summary>
        public AmmortizationCalculation()
        {
            // Every array property is created here so a COM client reading one on a fresh object
            // gets an object, not a null reference. A client that replaces one of them with null
            // through its setter loses that.
            Borrowers = new StringArray(4);
            // Built with 3, where Borrowers above uses 4. Keep the argument in step with whatever
            // the calculation and report code expects for this field.
            LenderNameAddress = new StringArray(3);
            // NMonthsPMIPremium and PMIMonthlyPremium are both built with 3. Change them together
            // so the two stay in step.
            NMonthsPMIPremium = new IntArray(3);
            PMIMonthlyPremium = new DecimalArray(3);
            // PandIPaymentChanges, PIandPMIPaymentsMade and PandIPaymentsDue are each built with
            // 21. Change them together so the three stay in step.
            PandIPaymentChanges = new IntArray(21);
            PIandPMIPaymentsMade = new IntArray(21);
            PandIPaymentsDue = new DateArray(21);
            // NPaymentsAtRate and PaymentRate are both built with 4. Change them together so the
            // two stay in step.
            NPaymentsAtRate = new IntArray(4);
            PaymentRate = new DoubleArray(4);
            // The payment lists and IntPctArray use the parameterless constructor, unlike the
            // arrays above, which take an explicit argument.
            PIandPMIPayments = new DecimalArray();
            PandIOnlyPayments = new DecimalArray();
            InterestPayments = new DecimalArray();
            IntPctArray = new SingleArray();
        }
        #endregion Constructor

        #region Public properties

        /// <summary>
        /// Gets or sets a value indicating whether [use type structure].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [use type structure]; otherwise, <c>false</c>.
        /// </value>
        public bool useTypeStructure { get; set; }

        /// <summary>
        /// Gets or sets the loan amt.
        /// </summary>
        /// <value>
        /// The loan amt.
        /// </value>
        public decimal loanAmt { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the interest rate.
        /// </summary>
        /// <value>
        /// The interest rate.
        /// </value>
        public float InterestRate { get; set; }

        /// <summary>
        /// Gets or sets the note rate.
        /// </summary>
        /// <value>
        /// The note rate.
        /// </value>
        public float NoteRate { get; set; }

        /// <summary>
        /// Gets or sets the points fees.
        /// </summary>
        /// <value>
        /// The points fees.
        /// </value>
        public decimal PointsFees { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the loan term.
        /// </summary>
        /// <value>
        /// The loan term.
        /// </value>
        public int LoanTerm { get; set; }

        /// <summary>
        /// Gets or sets the loan years amortized.
        /// </summary>
        /// <value>
        /// The loan years amortized.
        /// </value>
        public int loanYearsAmortized { get; set; }

        /// <summary>
        /// Gets or sets the loan months amortized.
        /// </summary>
        /// <value>
        /// The loan months amortized.
        /// </value>
        public int loanMonthsAmortized { get; set; }

        /// <summary>
        /// Gets or sets the n payments per year.
        /// </summary>
        /// <value>
        /// The n payments per year.
        /// </value>
        public int NPaymentsPerYear { get; set; }

        /// <summary>
        /// Gets or sets the n payments per month.
        /// </summary>
        /// <value>
        /// The n payments per month.
        /// </value>
        public int NPaymentsPerMonth { get; set; }

        /// <summary>
        /// Gets or sets the APR.
        /// </summary>
        /// <value>
        /// The APR.
        /// </value>
        public float APR { get; set; }

        /// <summary>
        /// Gets or sets the pand i.
        /// </summary>
        /// <value>
        /// The pand i.
        /// </value>
        public decimal PandI { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the balloon amt.
        /// </summary>
        /// <value>
        /// The balloon amt.
        /// </value>
        public decimal BalloonAmt { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the pand i andpmi payments.
        /// </summary>
        /// <value>
        /// The pand i andpmi payments.
        /// </value>
        public DecimalArray PIandPMIPayments { get; set; }

        /// <summary>
        /// Gets or sets the pand i only payments.
        /// </summary>
        /// <value>
        /// The pand i only payments.
        /// </value>
        public DecimalArray PandIOnlyPayments { get; set; }

        /// <summary>
        /// Gets or sets the interest payments.
        /// </summary>
        /// <value>
        /// The interest payments.
        /// </value>
        public DecimalArray InterestPayments { get; set; }

        /// <summary>
        /// Gets or sets the int pct array.
        /// </summary>
        /// <value>
        /// The int pct array.
        /// </value>
        public SingleArray IntPctArray { get; set; }

        /// <summary>
        /// Gets or sets the n months pmi premium.
        /// </summary>
        /// <value>
        /// The n months pmi premium.
        /// </value>
        public IntArray NMonthsPMIPremium { get; set; }

        /// <summary>
        /// Gets or sets the pmi monthly premium.
        /// </summary>
        /// <value>
        /// The pmi monthly premium.
        /// </value>
        public DecimalArray PMIMonthlyPremium { get; set; }

        /// <summary>
        /// Gets or sets the desired payment.
        /// </summary>
        /// <value>
        /// The desired payment.
        /// </value>
        public decimal DesiredPayment { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the addl principal.
        /// </summary>
        /// <value>
        /// The addl principal.
        /// </value>
        public decimal addlPrincipal { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the balloon payment no.
        /// </summary>
        /// <value>
        /// The balloon payment no.
        /// </value>
        public int balloonPaymentNo { get; set; }

        /// <summary>
        /// Gets or sets the total payments.
        /// </summary>
        /// <value>
        /// The total payments.
        /// </value>
        public decimal TotalPayments { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the total interest payments.
        /// </summary>
        /// <value>
        /// The total interest payments.
        /// </value>
        public decimal TotalInterestPayments { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the total finance charges.
        /// </summary>
        /// <value>
        /// The total finance charges.
        /// </value>
        public decimal TotalFinanceCharges { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the n pand i changes.
        /// </summary>
        /// <value>
        /// The n pand i changes.
        /// </value>
        public int NPandIChanges { get; set; }

        /// <summary>
        /// Gets or sets the pand i payment changes.
        /// </summary>
        /// <value>
        /// The pand i payment changes.
        /// </value>
        public IntArray PandIPaymentChanges { get; set; }

        /// <summary>
        /// Gets or sets the pand i andpmi payments made.
        /// </summary>
        /// <value>
        /// The pand i andpmi payments made.
        /// </value>
        public IntArray PIandPMIPaymentsMade { get; set; }

        /// <summary>
        /// Gets or sets the pand i payments due.
        /// </summary>
        /// <value>
        /// The pand i payments due.
        /// </value>
        public DateArray PandIPaymentsDue { get; set; }

        /// <summary>
        /// Gets or sets the first payment due.
        /// </summary>
        /// <value>
        /// The first payment due.
        /// </value>
        public string FirstPaymentDue { get; set; }

        /// <summary>
        /// Gets or sets the n iterations.
        /// </summary>
        /// <value>
        /// The n iterations.
        /// </value>
        public int NIterations { get; set; }

        /// <summary>
        /// Gets or sets the points PCT.
        /// </summary>
        /// <value>
        /// The points PCT.
        /// </value>
        public float PointsPct { get; set; }

        /// <summary>
        /// Gets or sets the fees on loan.
        /// </summary>
        /// <value>
        /// The fees on loan.
        /// </value>
        public decimal FeesOnLoan { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the demand feature checked.
        /// </summary>
        /// <value>
        /// The demand feature checked.
        /// </value>
        public int DemandFeatureChecked { get; set; }

        /// <summary>
        /// Gets or sets the variable rate checked.
        /// </summary>
        /// <value>
        /// The variable rate checked.
        /// </value>
        public int VariableRateChecked { get; set; }

        /// <summary>
        /// Gets or sets the n payments at rate.
        /// </summary>
        /// <value>
        /// The n payments at rate.
        /// </value>
        public IntArray NPaymentsAtRate { get; set; }

        /// <summary>
        /// Gets or sets the payment rate.
        /// </summary>
        /// <value>
        /// The payment rate.
        /// </value>
        public DoubleArray PaymentRate { get; set; }

        /// <summary>
        /// Gets or sets the assumption option.
        /// </summary>
        /// <value>
        /// The assumption option.
        /// </value>
        public int AssumptionOption { get; set; }

        /// <summary>
        /// Gets or sets the pre pay penalty.
        /// </summary>
        /// <value>
        /// The pre pay penalty.
        /// </value>
        public int PrePayPenalty { get; set; }

        /// <summary>
        /// Gets or sets the refund option.
        /// </summary>
        /// <value>
        /// The refund option.
        /// </value>
        public int RefundOption { get; set; }

        /// <summary>
        /// Gets or sets the property located.
        /// </summary>
        /// <value>
        /// The property located.
        /// </value>
        public string PropertyLocated { get; set; }

        /// <summary>
        /// Gets or sets the filing recording fees.
        /// </summary>
        /// <value>
        /// The filing recording fees.
        /// </value>
        public decimal FilingRecordingFees { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the late charge PCT.
        /// </summary>
        /// <value>
        /// The late charge PCT.
        /// </value>
        public float LateChargePct { get; set; }

        /// <summary>
        /// Gets or sets the late charge days.
        /// </summary>
        /// <value>
        /// The late charge days.
        /// </value>
        public int LateChargeDays { get; set; }

        /// <summary>
        /// Gets or sets the hazard cost.
        /// </summary>
        /// <value>
        /// The hazard cost.
        /// </value>
        public decimal HazardCost { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the hazard coverage.
        /// </summary>
        /// <value>
        /// The hazard coverage.
        /// </value>
        public decimal HazardCoverage { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the hazard years.
        /// </summary>
        /// <value>
        /// The hazard years.
        /// </value>
        public int HazardYears { get; set; }

        /// <summary>
        /// Gets or sets the demand feature described.
        /// </summary>
        /// <value>
        /// The demand feature described.
        /// </value>
        public string DemandFeatureDescribed { get; set; }

        /// <summary>
        /// Gets or sets the lender name address.
        /// </summary>
        /// <value>
        /// The lender name address.
        /// </value>
        public StringArray LenderNameAddress { get; set; }

        /// <summary>
        /// Gets or sets the borrowers.
        /// </summary>
        /// <value>
        /// The borrowers.
        /// </value>
        public StringArray Borrowers { get; set; }

        /// <summary>
        /// Gets or sets the borrower address.
        /// </summary>
        /// <value>
        /// The borrower address.
        /// </value>
        public string BorrowerAddress { get; set; }

        /// <summary>
        /// Gets or sets the borrower city state zip.
        /// </summary>
        /// <value>
        /// The borrower city state zip.
        /// </value>
        public string BorrowerCityStateZIP { get; set; }

        /// <summary>
        /// Gets or sets the option status.
        /// </summary>
        /// <value>
        /// The option status.
        /// </value>
        public int OptionStatus { get; set; }

        /// <summary>
        /// Gets or sets the disclosure date.
        /// </summary>
        /// <value>
        /// The disclosure date.
        /// </value>
        public DateTime DisclosureDate { get; set; }

        /// <summary>
        /// Gets or sets the loan number.
        /// </summary>
        /// <value>
        /// The loan number.
        /// </value>
        public string LoanNumber { get; set; }

        /// <summary>
        /// Gets or sets the file number.
        /// </summary>
        /// <value>
        /// The file number.
        /// </value>
        public string fileNumber { get; set; }

        /// <summary>
        /// Gets or sets the index of the type of loan.
        /// </summary>
        /// <value>
        /// The index of the type of loan.
        /// </value>
        public int TypeOfLoanIndex { get; set; }

        /// <summary>
        /// Gets or sets the type of the report.
        /// </summary>
        /// <value>
        /// The type of the report.
        /// </value>
        public int ReportType { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [MDI child document].
        /// </summary>
        /// <value>
        /// <c>true</c> if [MDI child document]; otherwise, <c>false</c>.
        /// </value>
        public bool MDIChildDocument { get; set; }

        /// <summary>
        /// Gets or sets the interest only schedule.
        /// </summary>
        /// <value>
        /// The interest only schedule.
        /// </value>
        public int InterestOnlySchedule { get; set; }
        #endregion Public properties
    }
}
