/*
 * Wraps a Shape as a ShapeObject and gives it five starting adjustment values. The constructor
 * does this in four steps. It stores the shape in the inherited shape member. It clears the object
 * reached through the chained ᜀ calls. It assigns Adjustment1 through Adjustment5 from integer
 * literals via Helper.FmlaLiteralValue. Only then does it call SetLoadedAvLstValues with the same
 * shape.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class FiveAdjustmentShape2 : ShapeObject
	{
		/// <summary>
		/// Guide01 through Guide190 are private per-instance doubles; C# starts each at 0.0 until
		/// something assigns it.
		/// </summary>
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;
		double Guide07;
		double Guide08;
		double Guide09;
		double Guide10;
		double Guide11;
		double Guide12;
		double Guide13;
		double Guide14;
		double Guide15;
		double Guide16;
		double Guide17;
		double Guide18;
		double Guide19;
		double Guide20;
		double Guide21;
		double Guide22;
		double Guide23;
		double Guide24;
		double Guide25;
		double Guide26;
		double Guide27;
		double Guide28;
		double Guide29;
		double Guide30;
		double Guide31;
		double Guide32;
		double Guide33;
		double Guide34;
		double Guide35;
		double Guide36;
		double Guide37;
		double Guide38;
		double Guide39;
		double Guide40;
		double Guide41;
		double Guide42;
		double Guide43;
		double Guide44;
		double Guide45;
		double Guide46;
		double Guide47;
		double Guide48;
		double Guide49;
		double Guide50;
		double Guide51;
		double Guide52;
		double Guide53;
		double Guide54;
		double Guide55;
		double Guide56;
		double Guide57;
		double Guide58;
		double Guide59;
		double Guide60;
		double Guide61;
		double Guide62;
		double Guide63;
		double Guide64;
		double Guide65;
		double Guide66;
		double Guide67;
		double Guide68;
		double Guide69;
		double Guide70;
		double Guide71;
		double Guide72;
		double Guide73;
		double Guide74;
		double Guide75;
		double Guide76;
		double Guide77;
		double Guide78;
		double Guide79;
		double Guide80;
		double Guide81;
		double Guide82;
		double Guide83;
		double Guide84;
		double Guide85;
		double Guide86;
		double Guide87;
		double Guide88;
		double Guide89;
		double Guide90;
		double Guide91;
		double Guide92;
		double Guide93;
		double Guide94;
		double Guide95;
		double Guide96;
		double Guide97;
		double Guide98;
		double Guide99;
		double Guide100;
		double Guide101;
		double Guide102;
		double Guide103;
		double Guide104;
		double Guide105;
		double Guide106;
		double Guide107;
		double Guide108;
		double Guide109;
		double Guide110;
		double Guide111;
		double Guide112;
		double Guide113;
		double Guide114;
		double Guide115;
		double Guide116;
		double Guide117;
		double Guide118;
		double Guide119;
		double Guide120;
		double Guide121;
		double Guide122;
		double Guide123;
		double Guide124;
		double Guide125;
		double Guide126;
		double Guide127;
		double Guide128;
		double Guide129;
		double Guide130;
		double Guide131;
		double Guide132;
		double Guide133;
		double Guide134;
		double Guide135;
		double Guide136;
		double Guide137;
		double Guide138;
		double Guide139;
		double Guide140;
		double Guide141;
		double Guide142;
		double Guide143;
		double Guide144;
		double Guide145;
		double Guide146;
		double Guide147;
		double Guide148;
		double Guide149;
		double Guide150;
		double Guide151;
		double Guide152;
		double Guide153;
		double Guide154;
		double Guide155;
		double Guide156;
		double Guide157;
		double Guide158;
		double Guide159;
		double Guide160;
		double Guide161;
		double Guide162;
		double Guide163;
		double Guide164;
		double Guide165;
		double Guide166;
		double Guide167;
		double Guide168;
		double Guide169;
		double Guide170;
		double Guide171;
		double Guide172;
		double Guide173;
		double Guide174;
		double Guide175;
		double Guide176;
		double Guide177;
		double Guide178;
		double Guide179;
		double Guide180;
		double Guide181;
		double Guide182;
		double Guide183;
		double Guide184;
		double Guide185;
		double Guide186;
		double Guide187;
		double Guide188;
		double Guide189;
		double Guide190;


		/// <summary>
		/// The order here matters. shape must be stored before the ᜀ chain runs on it, and all five
		/// adjustments must be assigned before SetLoadedAvLstValues, which is the final step.
		/// </summary>
		public FiveAdjustmentShape2(Shape sourceShape)
		{
			shape = sourceShape;

			// Clear runs before any adjustment is assigned, so it cannot remove a value this
			// constructor sets; every new instance repeats it on its own source shape.
			shape.ᜀ().ᜀ().Clear();

			// Adjustment1 and Adjustment5 get the same literal, 12500. Each value is wrapped by
			// Helper.FmlaLiteralValue rather than stored as a bare int.
			Adjustment1 = Helper.FmlaLiteralValue(12500);
			// Adjustment2 plus Adjustment3 is 1142319 + 20457681 = 21600000, exactly twice the
			// 10800000 given to Adjustment4.
			Adjustment2 = Helper.FmlaLiteralValue(1142319);
			Adjustment3 = Helper.FmlaLiteralValue(20457681);
			Adjustment4 = Helper.FmlaLiteralValue(10800000);
			Adjustment5 = Helper.FmlaLiteralValue(12500);
			// Called last, once all five literal defaults are in place; placed above the
			// assignments, those literals would instead run after it.
			SetLoadedAvLstValues(shape);
		}
	}
}
