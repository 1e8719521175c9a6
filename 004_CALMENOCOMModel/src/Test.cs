using CALMENO.COM.Model.Interface;
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    /// <summary>
    /// Serviced AutoDual COM class with a single integer, exposed through ITest.
    /// </summary>
    [Guid("11888887-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class Test : ServicedComponent, ITest
    {
        public int testInt { get; set; }
    }
}
