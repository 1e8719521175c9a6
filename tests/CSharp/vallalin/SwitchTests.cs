/*
 * Drives vallalin's internal switch parsing and DLL registration through reflection. Arguments go
 * in as object arrays, and by-ref flags come back in those arrays. The registration test reads the
 * program's static log field to see what was reported.
 */
using System;
using System.IO;
using System.Reflection;
using System.Text;
using Xunit;

namespace EnterpriseTests.vallalin
{
    // vallalin's own steps, reached as Main reaches them (its class is internal).
    public class SwitchTests
    {
        /// <summary>
        /// The true argument makes a missing assembly or type throw here, not yield null.
        /// </summary>
        static readonly Type Program = Type.GetType("vallalin.vallalin, vallalin", true);

        /// <summary>
        /// Invoke copies by-ref results back into args, so tests inspect the array afterwards.
        /// </summary>
        static object Call(string name, params object[] args) =>
            Program.GetMethod(name, BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, args);

        [Fact]
        public void SwitchesAreReadAndAnUnknownOneIsAPath()
        {
            object[] args = { "-U", false, false, false };
            Assert.True((bool)Call("processSwitch", args));
            Assert.Equal(new object[] { "-U", false, false, true }, args);
            args = new object[] { "/?", false, false, false };
            Assert.True((bool)Call("processSwitch", args));
            Assert.True((bool)args[2]);
            // Unrecognised slash switches and plain file names both return false.
            Assert.False((bool)Call("processSwitch", "/x", false, false, false));
            Assert.False((bool)Call("processSwitch", "a.dll", false, false, false));
        }

        [Fact]
        public void AListIsResolvedAgainstTheFirstFolderAndAFileThatWontLoadIsReportedOnly()
        {
            var dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName;
            var log = (StringBuilder)Program.GetField("sbAccumulator", BindingFlags.NonPublic | BindingFlags.Static).GetValue(null);
            // The log is static and shared, so earlier output is cleared first.
            log.Clear();
            try
            {
                // The folder-less "b.dll" takes the first entry's folder.
                Call("registerDLL", Path.Combine(dir, "a.ocx") + ";b.dll", true, true, true);
                Assert.Equal($"Standard Unregister: {dir}/a.ocx\r\nStandard Unregister: {dir}/b.dll\r\n", log.ToString());
            }
            finally { Directory.Delete(dir); }
        }
    }
}
