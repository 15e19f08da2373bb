using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DonutShape.
    /// </summary>
    internal class DonutShape : ShapeObject
    {
    #region ' Variables '
       
		double cd2;
		double at2;
		double cadj2;
		double x1;

				
        #endregion 
        
        #region ' Constructor '
        public DonutShape(Shape e)
        {
            // The default adjustment is 50000, used unless the shape stores its own value.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(50000);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}
