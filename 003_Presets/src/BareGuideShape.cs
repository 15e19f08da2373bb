/*
 * Holds a drawing shape: the constructor stores it in the inherited shape field and calls Clear()
 * on shape.ᜀ().ᜀ(), while the fourteen private guide doubles stay at 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class BareGuideShape : ShapeObject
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
		public BareGuideShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
