using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for NoSmokingShape.
    /// </summary>
    internal class NoSmokingShape : ShapeObject
    {
        #region ' Variables '
       
		double cd2;
		double w2;
		double sa0;
		double c3d4;
		double sa1;
		double sa2;
		double dx;
		double dy;
		double minAdj1;
		double minAdj2;

				
        #endregion 
        
        #region ' Constructor '
        public NoSmokingShape(Shape e)
        {
            // Both adjustments default to 50000 before any stored values are loaded.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(50000);
            // This default matches the first adjustment's value.
            this.adj2 = Helper.FmlaLiteralValue(50000);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}
