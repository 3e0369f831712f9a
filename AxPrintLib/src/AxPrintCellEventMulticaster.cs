namespace AxPrintLib
{
    public class AxPrintCellEventMulticaster : PrintLib.__PrintCell
    {
        /** the parent instance */
        private AxPrintCell parent = null;

        /// <summary>
        /// construct a new instance of this class, with the parent 
        /// instance as specified.
        /// </summary>
        public AxPrintCellEventMulticaster(AxPrintCell parent)
        {
            // Keeps the owning host control so received events can be passed on to it.
            this.parent = parent;
        }
    }
}
