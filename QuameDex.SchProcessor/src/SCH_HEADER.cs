namespace QuameDex.SchProcessor
{
    public struct SCH_HEADER
    {
        internal ushort data;

        /// <summary>
        /// this is a 12-bit value
        /// </summary>
        public ushort NAME_LENGTH
        {
            get
            {
                return (ushort)((data >> 4) & 0xFFF);
            }
            set
            {
                data = (ushort)((data & ~(0xFFF << 4)) | ((value & 0xFFF) << 4));
            }
        }

        /// <summary>
        /// this is a 3-bit value, 0-7 with 0=disable, 1=daily, 2=weekly, 3=monthly_by_day_of_m, 4=monthly_by_day_of_week, 5=yearly_by_day_of_m, 6=yearly_by_day_of_week
        /// </summary>
        public ushort TYPE
        {
            get
            {
                return (ushort)((data >> 1) & 0x07);
            }
            set
            {
                data = (ushort)((data & ~(0x07 << 1)) | ((value & 0x07) << 1));
            }
        }
        
        /// <summary>
        /// 1 bit boolean value
        /// </summary>
        public ushort ENABLE
        {
            get {
                return (ushort)(data & 0x01);
            }
            set {
                data = (ushort)((data & ~0x01) | (value & 0x01));
            }
        }
        
    }
}
