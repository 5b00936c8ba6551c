/*
 * Pairs a representative burst in hex text with how many bursts were grouped under it.
 */
namespace IxdeNex
{
    public class IRPattern
    {
        public int Cnt;
        public string IR_STR = "";
    }
}
