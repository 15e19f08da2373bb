using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for PlaqueShape.
    /// </summary>
    internal class PlaqueShape : ShapeObject
    {
        #region ' Variables '
       
        /// <summary>
        /// None of these fields is set in the constructor, so they start at zero.
        /// </summary>
        double hd2;
        double vd2;
        double maxAdj;
        double a;
        double dx1;
        double x1;
        double y1;
        
        #endregion 

        #region ' Constructor '
        public PlaqueShape(Shape e)
        {
            // Default first, stored value second: a shape that carries no adjustment of its own
            // keeps 16667.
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
