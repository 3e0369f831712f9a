/*
 * Subclasses EasyPrint.__PrintCell and holds the AxPrintCell passed to its constructor.
 */
using System.Windows.Forms;

namespace AxEasyPrint {
    public class AxPrintCellEventMulticaster : EasyPrint.__PrintCell {
        private AxPrintCell parent;
        
        public AxPrintCellEventMulticaster(AxPrintCell parent) {
            // Stores the reference as given, without rejecting null.
            this.parent = parent;
        }
    }
}
