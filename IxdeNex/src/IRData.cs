/*
 * Holds an IR code's header and repeater parts as hex text, both empty by default.
 */
using System;

namespace IxdeNex
{
    public class IRData
    {
        public String Header = "";
        public String Repeater = "";
    }
}
