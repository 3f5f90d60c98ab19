namespace DALVOTO.UI
{
    public class ControlRenamedEventArgs
    {
        /// <summary>
        /// Argument order is new name, then old name; swapped arguments would silently reverse the
        /// rename.
        /// </summary>
        public ControlRenamedEventArgs(string _newName, string _oldName)
        {
            newName = _newName;
            oldName = _oldName;
        }

        /// <summary>
        /// Private setters fix both names once the constructor has run.
        /// </summary>
        public string newName { get; private set; }
        public string oldName { get; private set; }
    }
}
