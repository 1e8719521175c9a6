/*
 * List of single-precision floats behind a COM indexer and a GetArray copy; like the other array
 * wrappers it is either held to the length given to the constructor or growable when built without
 * one.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888885-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class SingleArray : ISingle
    {
        private List<float> myArray = new List<float>();
        private int ArraySize = -1;


        public SingleArray()
        {

        }

        public SingleArray(int Size)
        {
            ArraySize = Size;
            for (int x = 0; x < ArraySize; x++)
                myArray.Add(0);
        }

        public float this[int index]
        {

            get
            {
                // Reads never pad: in either mode an index at or past Count throws the generic
                // exception.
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
                // Sized mode relies on the prefilled slots; writing index Size or beyond throws
                // from List.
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


        public float[] GetArray()
        {
            // Returns a copy, not the backing list.
            return myArray.ToArray();
        }
    }
}
