using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for FlowchartTapeShape.
    /// </summary>
    internal class FlowchartTapeShape : ShapeObject
    {
        #region ' Variables '
       
      
        double cd2;
        double cd4;
        double hd2;
        double h3;
        double at2;
        double cadj2;
        double x1;
        double x2;
        double dx1;

        #endregion

        #region ' Constructor '
        public FlowchartTapeShape(Shape e)
        {
            // The default of 25000 applies when the shape stores no adjustment of its own.
            this.shape = e;
            // set actuall values to default
            this.shape.AvLst.Clear();
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(25000);
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        #endregion
    }
}
