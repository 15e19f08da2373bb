using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DiamondShape.
    /// </summary>
    internal class DiamondShape : ShapeObject
    {
        #region ' Variables '
        
        double cd4;
        double maxAdj2;
        double a2;
        double i;
        double sa;
        double c3d4;
        double sb;

				
        #endregion 

        #region ' Constructor '
        public DiamondShape(Shape e)
        {
            // Both adjustments default to the same value, 16667, before stored values are loaded.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(16667);
            // This is the same literal as the first adjustment, so the two start out equal.
            this.adj2 = Helper.FmlaLiteralValue(16667);
      
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}
