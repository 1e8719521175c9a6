/*
 * Holds dates for COM callers in a list: the indexer reads or writes one element and GetArray
 * returns a copy as a date SAFEARRAY. Which constructor ran decides whether writes past the end
 * grow the list or fail.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888884-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class DateArray : IDate
    {
        private List<DateTime> myArray = new List<DateTime>();
        /// <summary>
        /// -1 means growable; the sized constructor stores any other value, so Size 0 gives a
        /// fixed, empty array where every write throws.
        /// </summary>
        private int ArraySize = -1;


        public DateArray()
        {

        }

        public DateArray(int Size)
        {
            ArraySize = Size;
            for (int x = 0; x < ArraySize; x++)
                myArray.Add(DateTime.MinValue);
        }

        public DateTime this[int index]
        {

            get
            {
                if (myArray.Count() - 1 >= index)
                {
                    return myArray[index];
                }
                else
                {
                    throw new Exception("Index not found.");
                }
            }

            set
            {
                if (ArraySize != -1)
                {
                    myArray[index] = value;

                }
                else
                {
                    // Growable mode pads with DateTime.MinValue first: with 2 items, setting index
                    // 4 adds indices 2 to 4, then writes 4.
                    if (index > myArray.Count() - 1)
                    {
                        for (int x = myArray.Count(); x <= index; x++)
                        {
                            myArray.Add(DateTime.MinValue);
                        }
                    }
                    myArray[index] = value;
                }
            }
        }

        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_DATE)]
        public DateTime[] GetArray()
        {
            return myArray.ToArray();
        }
    }
}
