/*
 * Builds a ShapeObject around a drawing shape with five literal starting values. The constructor
 * first stores the shape in the inherited shape field and calls Clear() on shape.ᜀ().ᜀ(). It then
 * fills adj1 through adj5, each through Helper.FmlaLiteralValue, and finally hands the shape to
 * SetLoadedAvLstValues. The 228 private guide doubles are declared here, but the constructor never
 * writes them, so each holds 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class FiveAdjustmentShape : ShapeObject
	{
		/// <summary>
		/// guide1 through guide228 are private doubles; C# starts each at 0.0, and because they are
		/// private, only this class's own members can change them.
		/// </summary>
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
		private double	guide15;
		private double	guide16;
		private double	guide17;
		private double	guide18;
		private double	guide19;
		private double	guide20;
		private double	guide21;
		private double	guide22;
		private double	guide23;
		private double	guide24;
		private double	guide25;
		private double	guide26;
		private double	guide27;
		private double	guide28;
		private double	guide29;
		private double	guide30;
		private double	guide31;
		private double	guide32;
		private double	guide33;
		private double	guide34;
		private double	guide35;
		private double	guide36;
		private double	guide37;
		private double	guide38;
		private double	guide39;
		private double	guide40;
		private double	guide41;
		private double	guide42;
		private double	guide43;
		private double	guide44;
		private double	guide45;
		private double	guide46;
		private double	guide47;
		private double	guide48;
		private double	guide49;
		private double	guide50;
		private double	guide51;
		private double	guide52;
		private double	guide53;
		private double	guide54;
		private double	guide55;
		private double	guide56;
		private double	guide57;
		private double	guide58;
		private double	guide59;
		private double	guide60;
		private double	guide61;
		private double	guide62;
		private double	guide63;
		private double	guide64;
		private double	guide65;
		private double	guide66;
		private double	guide67;
		private double	guide68;
		private double	guide69;
		private double	guide70;
		private double	guide71;
		private double	guide72;
		private double	guide73;
		private double	guide74;
		private double	guide75;
		private double	guide76;
		private double	guide77;
		private double	guide78;
		private double	guide79;
		private double	guide80;
		private double	guide81;
		private double	guide82;
		private double	guide83;
		private double	guide84;
		private double	guide85;
		private double	guide86;
		private double	guide87;
		private double	guide88;
		private double	guide89;
		private double	guide90;
		private double	guide91;
		private double	guide92;
		private double	guide93;
		private double	guide94;
		private double	guide95;
		private double	guide96;
		private double	guide97;
		private double	guide98;
		private double	guide99;
		private double	guide100;
		private double	guide101;
		private double	guide102;
		private double	guide103;
		private double	guide104;
		private double	guide105;
		private double	guide106;
		private double	guide107;
		private double	guide108;
		private double	guide109;
		private double	guide110;
		private double	guide111;
		private double	guide112;
		private double	guide113;
		private double	guide114;
		private double	guide115;
		private double	guide116;
		private double	guide117;
		private double	guide118;
		private double	guide119;
		private double	guide120;
		private double	guide121;
		private double	guide122;
		private double	guide123;
		private double	guide124;
		private double	guide125;
		private double	guide126;
		private double	guide127;
		private double	guide128;
		private double	guide129;
		private double	guide130;
		private double	guide131;
		private double	guide132;
		private double	guide133;
		private double	guide134;
		private double	guide135;
		private double	guide136;
		private double	guide137;
		private double	guide138;
		private double	guide139;
		private double	guide140;
		private double	guide141;
		private double	guide142;
		private double	guide143;
		private double	guide144;
		private double	guide145;
		private double	guide146;
		private double	guide147;
		private double	guide148;
		private double	guide149;
		private double	guide150;
		private double	guide151;
		private double	guide152;
		private double	guide153;
		private double	guide154;
		private double	guide155;
		private double	guide156;
		private double	guide157;
		private double	guide158;
		private double	guide159;
		private double	guide160;
		private double	guide161;
		private double	guide162;
		private double	guide163;
		private double	guide164;
		private double	guide165;
		private double	guide166;
		private double	guide167;
		private double	guide168;
		private double	guide169;
		private double	guide170;
		private double	guide171;
		private double	guide172;
		private double	guide173;
		private double	guide174;
		private double	guide175;
		private double	guide176;
		private double	guide177;
		private double	guide178;
		private double	guide179;
		private double	guide180;
		private double	guide181;
		private double	guide182;
		private double	guide183;
		private double	guide184;
		private double	guide185;
		private double	guide186;
		private double	guide187;
		private double	guide188;
		private double	guide189;
		private double	guide190;
		private double	guide191;
		private double	guide192;
		private double	guide193;
		private double	guide194;
		private double	guide195;
		private double	guide196;
		private double	guide197;
		private double	guide198;
		private double	guide199;
		private double	guide200;
		private double	guide201;
		private double	guide202;
		private double	guide203;
		private double	guide204;
		private double	guide205;
		private double	guide206;
		private double	guide207;
		private double	guide208;
		private double	guide209;
		private double	guide210;
		private double	guide211;
		private double	guide212;
		private double	guide213;
		private double	guide214;
		private double	guide215;
		private double	guide216;
		private double	guide217;
		private double	guide218;
		private double	guide219;
		private double	guide220;
		private double	guide221;
		private double	guide222;
		private double	guide223;
		private double	guide224;
		private double	guide225;
		private double	guide226;
		private double	guide227;
		private double	guide228;
		/// <summary>
		/// Takes the drawing shape to wrap; every later step goes through this.shape, so the
		/// assignment on the next line has to happen first.
		/// </summary>
		public FiveAdjustmentShape(NorvoZo.Drawing.Shape shape)
		{
			// Must precede the next line, which reaches the shape through this.shape rather than
			// the parameter; reordering would call ᜀ() on the field's earlier value.
			this.shape = shape;
			// Runs before the literal values are assigned and before SetLoadedAvLstValues, so
			// those later steps start from the cleared state of shape.ᜀ().ᜀ().
			this.shape.ᜀ().ᜀ().Clear();
			// adj1 and adj5 both get 12500.0; each result lands in an inherited field, since this
			// class declares no adj members of its own.
			this.adj1 = Helper.FmlaLiteralValue(12500.0);
			// adj2 and adj3 sum to a round figure: 1142319 + 20457681 = 21600000.
			this.adj2 = Helper.FmlaLiteralValue(1142319.0);
			this.adj3 = Helper.FmlaLiteralValue(20457681.0);
			// adj4 lies 10800000 above adj2 (11942319 - 1142319), exactly half of that 21600000
			// sum.
			this.adj4 = Helper.FmlaLiteralValue(11942319.0);
			this.adj5 = Helper.FmlaLiteralValue(12500.0);
			// Comes last, so SetLoadedAvLstValues receives the shape only after adj1 through adj5
			// are in place; moving it up would run it before some of them are set.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
