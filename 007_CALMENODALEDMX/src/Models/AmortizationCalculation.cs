/*
 * Holds the inputs and results of a loan amortization calculation as public fields, alongside
 * keyed collections of per-payment and per-rate values and a static table of loan type labels. The
 * class has no calculation logic of its own; its fields are read and written directly. The
 * constructor calls Initialize, which gives every dictionary and list an empty instance, so
 * entries can be added right after construction.
 */
using System;
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    public class AmortizationCalculation
    {
      public bool useTypeStructure;
      public decimal loanAmt;
      public float InterestRate;
      public float NoteRate;
      public decimal PointsFees;
      public short LoanTerm;
      public short loanYearsAmortized;
      public short loanMonthsAmortized;
      public short NPaymentsPerYear;
      public short NPaymentsPerMonth;
      public float APR;
      public decimal PandI;
      public decimal BalloonAmt;
      /// <summary>
      /// These dictionaries are keyed by short and hold nullable values, so a key can be present
      /// with a null value, which a reader must tell apart from a missing key when looking entries
      /// up.
      /// </summary>
      public Dictionary<short, decimal?> PIandPMIPayments;
      public Dictionary<short, decimal?> PandIOnlyPayments;
      public Dictionary<short, decimal?> InterestPayments;
      public Dictionary<short, float?> IntPctArray;
      public Dictionary<short, short?> NMonthsPMIPremium;
      public Dictionary<short, decimal?> PMIMonthlyPremium;
      public decimal DesiredPayment;
      public decimal addlPrincipal;
      public short balloonPaymentNo;
      public decimal TotalPayments;
      public decimal TotalInterestPayments;
      public decimal TotalFinanceCharges;
      public short NPandIChanges;
      public Dictionary<short, short?> PandIPaymentChanges;
      public Dictionary<short, short?> PIandPMIPaymentsMade;
      public Dictionary<short, DateTime?> PandIPaymentsDue;
      public string FirstPaymentDue;
      public short NIterations;
      public float PointsPct;
      public decimal FeesOnLoan;
      public Dictionary<short, short?> NPaymentsAtRate;
      public Dictionary<short, double?> PaymentRate;
      public short DemandFeatureChecked;
      public short VariableRateChecked;
      public short AssumptionOption;
      public short PrePayPenalty;
      public short RefundOption;
      public string PropertyLocated;
      public decimal FilingRecordingFees;
      public float LateChargePct;
      public short LateChargeDays;
      public decimal HazardCost;
      public decimal HazardCoverage;
      public short HazardYears;
      public string DemandFeatureDescribed;
      /// <summary>
      /// These lists start empty after Initialize; as public fields they can still be set to null
      /// from outside.
      /// </summary>
      public List<string> LenderNameAddress;
      public List<string> Borrowers;
      /// <summary>
      /// Two string fields are declared in one statement; neither gets a value in Initialize, so
      /// both stay null until assigned.
      /// </summary>
      public string BorrowerAddress, BorrowerCityStateZIP;
      public short OptionStatus;
      public int DisclosureDate;
      public string LoanNumber;
      public string fileNumber;
      public short TypeOfLoanIndex;
      public short ReportType;
      public bool MDIChildDocument;
      public short interestOnlySchedule;

        /// <summary>
        /// Calling Initialize here ensures no collection field is null on a new instance.
        /// </summary>
        public AmortizationCalculation()
        {
            Initialize();
        }

        /// <summary>
        /// Every call assigns new empty collections, so calling it again on a used instance drops
        /// all entries gathered so far; the scalar fields keep their values.
        /// </summary>
        public void Initialize()
        {
            PIandPMIPayments = new Dictionary<short, decimal?>();
            PandIOnlyPayments = new Dictionary<short, decimal?>();
            InterestPayments = new Dictionary<short, decimal?>();
            IntPctArray = new Dictionary<short, float?>();
            NMonthsPMIPremium = new Dictionary<short, short?>();
            PMIMonthlyPremium = new Dictionary<short, decimal?>();
            PandIPaymentChanges = new Dictionary<short, short?>();
            PIandPMIPaymentsMade = new Dictionary<short, short?>();
            PandIPaymentsDue = new Dictionary<short, DateTime?>();
            NPaymentsAtRate = new Dictionary<short, short?>();
            PaymentRate = new Dictionary<short, double?>();
            LenderNameAddress = new List<string>();
            Borrowers = new List<string>();
        }

        /// <summary>
        /// A new dictionary is built on each call, so a caller that changes the result does not
        /// affect later calls; keys run from 0 through 6.
        /// </summary>
        public static Dictionary<int, string> LoanTypesTable()
        {
            return new Dictionary<int, string>{
                {0, "FHA"},
                {1, "VA"},
                {2, "Conventional Unins."},
                {3, "Conventional Ins."},
                {4, "FMHA"},
                {5, "Refinance"},
                {6, "Other"}
            };
        }

    }

}
