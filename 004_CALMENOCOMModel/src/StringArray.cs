/*
 * Holds strings for COM callers with the same sized-or-growable indexer as the other array
 * wrappers, plus two AddItem methods. Padding slots hold empty strings rather than null, both from
 * the sized constructor and when a write lands past the end.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("88888881-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class StringArray : IString
    {
        private List<string> myArray = new List<string>();
        private int ArraySize = -1;


        public StringArray()
        {

        }

        public StringArray(int Size)
        {
            ArraySize = Size;
            for (int x = 0; x < ArraySize; x++)
                myArray.Add("");
        }

        public string this[int index]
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
                    if (index > myArray.Count() - 1)
                    {
                        for (int x = myArray.Count(); x <= index; x++)
                        {
                            myArray.Add("");
                        }
                    }
                    myArray[index] = value;
                }
            }
        }


        public string[] GetArray()
        {
            return myArray.ToArray();
        }

        /// <summary>
        /// Appends without looking at ArraySize, so even a sized instance grows past its Size here.
        /// </summary>
        public void AddItem(string Item)
        {
            myArray.Add(Item);
        }

        /// <summary>
        /// Replaces in range and otherwise pads with empty strings in either mode, unlike the
        /// indexer's sized mode: with 1 item, AddItem(3, "x") adds slots 1 to 3 and sets slot 3,
        /// giving Count 4.
        /// </summary>
        public void AddItem(int Index, string Item)
        {
            if (myArray.Count() > Index)
                myArray[Index] = Item;
            else
            {
                for (int x = myArray.Count(); x <= Index; x++)
                {
                    myArray.Add("");
                }
                myArray[Index] = Item;
            }
        }
    }
}
