/*
 * Stores 32-bit integers for COM callers in a list that either has a length set at construction or
 * grows as the indexer writes past its end. The indexer marshals each element as a four-byte
 * integer and GetArray hands back a copy of the whole list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888883-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class IntArray : Iint
    {
        private List<int> myArray = new List<int>();
        private int ArraySize = -1;


        public IntArray()
        {

        }

        /// <summary>
        /// Passing -1 here behaves like the default constructor, since -1 is the growable marker
        /// and the fill loop does not run.
        /// </summary>
        public IntArray(int Size)
        {
            ArraySize = Size;
            for (int x = 0; x < ArraySize; x++)
                myArray.Add(0);
        }

        public int this[int index]
        {

            [return: MarshalAs(UnmanagedType.I4)]
            get
            {
                // Reading never grows the list, even in growable mode: an unwritten index past the
                // end throws.
                if (myArray.Count() - 1 >= index)
                {
                    return myArray[index];
                }
                else
                {
                    throw new Exception("Index not found.");
                }
            }

            [param: MarshalAs(UnmanagedType.I4)]
            set
            {
                if (ArraySize != -1)
                {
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

        /// <summary>
        /// The array copy is declared with the 32-bit element subtype, matching the indexer's 32-bit
        /// integers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_I4)]
        public int[] GetArray()
        {
            return myArray.ToArray();
        }
    }
}
