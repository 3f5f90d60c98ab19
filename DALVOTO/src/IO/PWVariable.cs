namespace DALVOTO.IO
{
    /// <summary>
    /// All fields are strings as read from the file, including ArrayLength, which holds 1 for a
    /// single value. PLCGroup and PLCAddr are not filled by PWV5VariableReader.
    /// </summary>
    public class PWVariable
    {
        /// <summary>
        /// This is the PWL generated variable name
        /// </summary>
        public string Name { get; set; }
        /// <summary>
        /// This is the user customizable description of the variable
        /// </summary>
        public string Description { get; set; }
        /// <summary>
        /// This is the varable type (BIT, WORD, DWORD, LONG, FLT)
        /// </summary>
        public string vType { get; set; }
        /// <summary>
        /// This is the array length of the variable (1 for single var)
        /// </summary>
        public string ArrayLength { get; set; }
        /// <summary>
        /// This is the OPC group for this variable
        /// </summary>
        public string OPCGroup { get; set; }
        /// <summary>
        /// This is the OPC item name for this variable
        /// </summary>
        public string OPCItem { get; set; }
        /// <summary>
        /// This is the PLC group for this variable - DEPRECATED - not used but left for compatibility
        /// </summary>
        public string PLCGroup { get; set; }
        /// <summary>
        /// This is the PLC address for this variable - DEPRECATED - not used but left for compatibility
        /// </summary>
        public string PLCAddr { get; set; }
        /// <summary>
        /// This is the PLC item name for this variable
        /// </summary>
        public string PLCItem { get; set; }
        /// <summary>
        /// Matching data type to the PLC
        /// </summary>
        public string PLCIDataType { get; set; }

        public string IORack { get; set; }
        public string IOSlot { get; set; }
        public string IOInput { get; set; }
    }
}
