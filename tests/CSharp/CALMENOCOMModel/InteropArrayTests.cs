/*
 * Checks how the COM decimal arrays handle indexes: an open DecimalArray grows when written past
 * its end, while the fixed array an AmmortizationCalculation exposes keeps its length and refuses
 * such a write.
 */
using System;
using CALMENO.COM.Model;
using Xunit;

namespace EnterpriseTests.CALMENOCOMModel
{
    // The COM arrays that carry the amortization and premium figures between programs.
    public class InteropArrayTests
    {
        [Fact]
        public void AnOpenArrayGrowsWithZerosUpToTheIndexWritten()
        {
            var payments = new DecimalArray();
            payments[2] = 1234.5678m;
            // Writing index 2 of an empty array makes it three long, with indexes 0 and 1 filled
            // with zero.
            Assert.Equal(new[] { 0m, 0m, 1234.5678m }, payments.GetArray());
            // Reading past the end throws exactly Exception, since Assert.Throws accepts no
            // derived type.
            Assert.Throws<Exception>(() => payments[3]);
        }

        [Fact]
        public void AFixedArrayKeepsItsSizeAndRefusesAWritePastItsEnd()
        {
            var calc = new AmmortizationCalculation();
            calc.PMIMonthlyPremium[2] = 55.25m;
            // The fixed array reads back as three entries, so index 3 is past its end.
            Assert.Equal(new[] { 0m, 0m, 55.25m }, calc.PMIMonthlyPremium.GetArray());
            // ThrowsAny accepts ArgumentOutOfRangeException or any type derived from it.
            Assert.ThrowsAny<ArgumentOutOfRangeException>(() => calc.PMIMonthlyPremium[3] = 1m);
        }
    }
}
