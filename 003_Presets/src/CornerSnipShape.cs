using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for CornerSnipShape.
    /// </summary>
    internal class CornerSnipShape : ShapeObject
    {
        #region ' Variables '
       
        /// <summary>
        /// These geometry fields are not read or written in the constructor and stay at zero after
        /// construction.
        /// </summary>
        double cd2;
        double cd4;
        double t;
        double a;
        double wd2;

        #endregion 

        #region ' Constructor '
        public CornerSnipShape(Shape e)
        {
            // The stored list is cleared before defaults are set, so any value left in AvLst from
            // an earlier use of the shape is dropped first.
            this.shape = e;
            // set actuall values to default
            this.shape.AvLst.Clear();
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(16667);
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}
