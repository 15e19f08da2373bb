using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ShadowShape.
    /// </summary>
    internal class ShadowShape : ShapeObject
    {
        #region ' Variables '
        double y6;
        double y3;
        double x6;
        double y1;
        double y7;
        double y4;
        double hR;
        double wR;
        double y2;
        double x3;
        double x4;

        #endregion 

        #region ' Constructor '
        public ShadowShape(Shape e)
        {
            // The default adjustment of 12500 is used when the shape stores no adjustment of its
            // own.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();

            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(12500);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }

        #endregion
    }
}
