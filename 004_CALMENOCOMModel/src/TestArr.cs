/*
 * Holds an array of Test components for COM callers; it is not created here, so arr is null until
 * assigned.
 */
using CALMENO.COM.Model.Interface;
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("11888887-ABCD-458c-AB4C-B14AF7283A6C")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class TestArr : ServicedComponent, ITestArr
    {
        public Test[] arr { get; set; }
    }
}
