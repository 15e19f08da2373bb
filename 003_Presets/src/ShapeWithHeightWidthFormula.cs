/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), stores two literal values in hf and vf, sets SaveHF and
 * SaveVF to true, then calls SetLoadedAvLstValues; fourteen guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class ShapeWithHeightWidthFormula : ShapeObject
	{
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		private double	guide5;
		private double	guide6;
		private double	guide7;
		private double	guide8;
		private double	guide9;
		private double	guide10;
		private double	guide11;
		private double	guide12;
		private double	guide13;
		private double	guide14;
		public ShapeWithHeightWidthFormula(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.hf = Helper.FmlaLiteralValue(105146.0);
			// Each Save flag is set right after its value (105146.0 for hf, 110557.0 for vf), and
			// both are true before SetLoadedAvLstValues runs.
			base.SaveHF = true;
			this.vf = Helper.FmlaLiteralValue(110557.0);
			base.SaveVF = true;
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
