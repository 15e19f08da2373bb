using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for FrameShape.
    /// </summary>
    internal class FrameShape : ShapeObject
    {
    #region ' Variables '
       
		double cd2;
		double a2;
		double cadj2;
		double a1d1000;
		double x1;
		double x2;
		double dx1;
		double x3;
		double x4;
		double dx2;
		double a;
			
        #endregion 
        
        #region ' Constructor '
        public FrameShape(Shape e)
        {
            // The two adjustments get different defaults, 50000 and 20000.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(50000);
            // The second adjustment starts at 20000 unless the shape stores its own value.
            this.adj2 = Helper.FmlaLiteralValue(20000);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}
