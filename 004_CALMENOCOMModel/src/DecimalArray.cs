/*
 * Holds decimals for COM callers, with the same two modes as the other array wrappers: a sized
 * constructor fills Size zeros and fixes the length, while the default one lets writes past the
 * end pad with zeros. Element access and GetArray both cross to COM as Currency values.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888882-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class DecimalArray : IDecimal
    {
        private List<decimal> myArray = new List<decimal>();
        private int ArraySize = -1;


        public DecimalArray()
        {

        }

        public DecimalArray(int Size)
        {
            ArraySize = Size;
            for (int x = 0; x < ArraySize; x++)
                myArray.Add(0);
        }

        public decimal this[int index]
        {

            [return: MarshalAs(UnmanagedType.Currency)]
            get
            {
                // An index at or past Count throws the generic exception; a negative index passes
                // this test and the list's own indexer throws instead.
                if (myArray.Count() - 1 >= index)
                {
                    return myArray[index];
                }
                else
                {
                    throw new Exception("Index not found.");
                }
            }

            [param: MarshalAs(UnmanagedType.Currency)]
            set
            {
                if (ArraySize != -1)
                {
                    // Fixed mode does no padding, so an index outside the prefilled range makes
                    // List throw.
                    myArray[index] = value;

                }
                else
                {
                    if (index > myArray.Count() - 1)
                    {
                        for (int x = myArray.Count(); x <= index; x++)
                        {
                            myArray.Add(0);
                        }
                    }
                    myArray[index] = value;
                }
            }
        }


        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_CY)]
        public decimal[] GetArray()
        {
            return myArray.ToArray();
        }
    }
}
