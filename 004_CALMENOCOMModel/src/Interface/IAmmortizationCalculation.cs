/*
 * Holds loan terms, payment schedules, totals and disclosure details for COM as one read-write
 * property bag. It declares no methods, so any calculation happens in code that sets and reads
 * these properties. Every decimal amount crosses as COM CURRENCY, rates mostly cross as
 * single-precision floats, and each series uses one of the DecimalArray, SingleArray, IntArray,
 * DateArray, DoubleArray or StringArray types rather than a raw array.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    [Guid("78EA8495-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface IAmmortizationCalculation
    {
        bool useTypeStructure { get; set; }
        /// <summary>
        /// MarshalAs Currency on both the getter return and the setter parameter makes COM see a
        /// CURRENCY value in both directions. CURRENCY keeps four decimal places, so an amount such
        /// as 1000.123456 cannot cross unchanged. Every decimal property below repeats this
        /// pattern.
        /// </summary>
        decimal loanAmt { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        /// <summary>
        /// Rates are single-precision floats, which hold about seven significant digits, while
        /// PaymentRate further down uses DoubleArray.
        /// </summary>
        float InterestRate { get; set; }
        float NoteRate { get; set; }
        decimal PointsFees { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        int LoanTerm { get; set; }
        int loanYearsAmortized { get; set; }
        int loanMonthsAmortized { get; set; }
        int NPaymentsPerYear { get; set; }
        int NPaymentsPerMonth { get; set; }
        float APR { get; set; }
        decimal PandI { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        decimal BalloonAmt { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        /// <summary>
        /// Payment series use the typed array classes rather than raw arrays, so COM callers get an
        /// object and not a SAFEARRAY property.
        /// </summary>
        DecimalArray PIandPMIPayments { get; set; }
        DecimalArray PandIOnlyPayments { get; set; }
        DecimalArray InterestPayments { get; set; }
        SingleArray IntPctArray { get; set; }
        IntArray NMonthsPMIPremium { get; set; }
        DecimalArray PMIMonthlyPremium { get; set; }
        decimal DesiredPayment { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        decimal addlPrincipal { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        int balloonPaymentNo { get; set; }
        decimal TotalPayments { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        decimal TotalInterestPayments { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        decimal TotalFinanceCharges { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        int NPandIChanges { get; set; }
        IntArray PandIPaymentChanges { get; set; }
        IntArray PIandPMIPaymentsMade { get; set; }
        DateArray PandIPaymentsDue { get; set; }
        /// <summary>
        /// A string, whereas DisclosureDate is a DateTime and PandIPaymentsDue is a DateArray; this
        /// interface fixes no date format for it.
        /// </summary>
        string FirstPaymentDue { get; set; }
        int NIterations { get; set; }
        float PointsPct { get; set; }
        decimal FeesOnLoan { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        /// <summary>
        /// An int rather than a bool, so COM callers pass a number, and nothing declared here
        /// limits which values mean checked.
        /// </summary>
        int DemandFeatureChecked { get; set; }
        int VariableRateChecked { get; set; }
        IntArray NPaymentsAtRate { get; set; }
        DoubleArray PaymentRate { get; set; }
        int AssumptionOption { get; set; }
        int PrePayPenalty { get; set; }
        int RefundOption { get; set; }
        string PropertyLocated { get; set; }
        decimal FilingRecordingFees { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        float LateChargePct { get; set; }
        int LateChargeDays { get; set; }
        decimal HazardCost { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        decimal HazardCoverage { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        int HazardYears { get; set; }
        string DemandFeatureDescribed { get; set; }
        StringArray LenderNameAddress { get; set; }
        StringArray Borrowers { get; set; }
        string BorrowerAddress { get; set; }
        string BorrowerCityStateZIP { get; set; }
        int OptionStatus { get; set; }
        /// <summary>
        /// A DateTime, which crosses to COM as an OLE Automation DATE under default interface
        /// marshaling.
        /// </summary>
        DateTime DisclosureDate { get; set; }
        string LoanNumber { get; set; }
        string fileNumber { get; set; }
        int TypeOfLoanIndex { get; set; }
        int ReportType { get; set; }
        bool MDIChildDocument { get; set; }

        int InterestOnlySchedule { get; set; }
    }
}
