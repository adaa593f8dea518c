using System;
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace VALSAFEN.Rallarex.SidFile
{
    public class NetsimHmiData : IComparable
    {
        public string promptString;     // Prompt string in eng
        public string constValueString; // the const value string converted to data type 'var'
        public int hmiStructOffset;     // Offset from start of struct base
        public char serv_code;          // R/W/H - with facility
        public char var_type;           // C/I/R/S/T
        public string lower_lim;        // lower bound
        public string upper_lim;        // upper bound

        /*****************************************************************************\
        *                                                                             *
        *   NetsimHmiData.CompareTo - Comparison routine for sorting by prompt        *
        *                                                                             *
        \*****************************************************************************/

        public int CompareTo(object other)
        {
            // Null or any other type throws instead of returning an order.
            if (other is NetsimHmiData) {
                string otherPromptString = ((NetsimHmiData) other).promptString;
                // Plain text comparison, so digits here are not compared by value.
                return (this.promptString.CompareTo(otherPromptString));
            }
            else throw new ArgumentException("other object is not a NetsimHmiData");
        }
    }

    public class SidFileParser
    {
        /**********************************************************************\
        * Error handling 
        \**********************************************************************/

        void LogWarning(Exception e, string parName, List<string> warnings)
        {
            // log each warning only once
            string logEntry = parName + ": " + e.Message;
            // Duplicates are detected on parameter name plus message together.
            if (!warnings.Contains(logEntry)) {
                warnings.Add(logEntry);
            }
        }

        /**********************************************************************\
        * Object lock - We cannot have more then one read going on at the same time
        \**********************************************************************/

        private static readonly Object LOCK = new Object();
    }

    public static class GapNameComparer
    {
        /// <summary>
        /// Orders strings with digit runs compared by value, so "Item 2" sorts before "Item 10".
        /// </summary>
        public static int Compare(string s1, string s2)
        {
            for (int i = 0; i < s1.Length && i < s2.Length; i++) // loop thru chars
            {
                if (Char.IsDigit(s1[i]) && Char.IsDigit(s2[i]))
                {
                    // Takes the whole digit run starting at this position in each string. A run
                    // too large for Int32 makes Parse throw.
                    string num1 = Regex.Match(s1.Substring(i), @"\d+").Value;
                    string num2 = Regex.Match(s2.Substring(i), @"\d+").Value;
                    if (num1 != num2)
                    {
                        int n = Int32.Parse(num1).CompareTo(Int32.Parse(num2));
                        if (n != 0)
                        {
                            return n;
                        }
                        else {
                            // Same value but different text, such as "02" and "2", falls back to
                            // text order so the result stays consistent.
                            return num1.CompareTo(num2);
                        }
                    }

                    // Moves past the matched digits, which compared equal.
                    i += num1.Length;
                    if (i >= s1.Length || i >= s2.Length) {
                        break; // if loop thru i reach end of one of the strings.
                    }
                }

                if (s1[i] != s2[i])
                {
                    return s1[i].CompareTo(s2[i]);
                }
            }
            // Reached when one string runs out or no difference was found. Whole-string comparison
            // then decides, e.g. a shorter prefix sorts first.
            return s1.CompareTo(s2);
        }
    }
}
