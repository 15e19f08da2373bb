using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for CubeFrameShape.
    /// </summary>
    internal class CubeFrameShape : ShapeObject
    {
        #region ' Variables '
        
        double hd2;
        double wd2;
        double vc;
        double hc;

      
        #endregion 
        #region ' Constructor '
        public CubeFrameShape(Shape e)
        {
            // No defaults are set and nothing is reloaded, so this preset leaves AvLst empty after
            // construction.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
        }
        
        #endregion
    }
}
