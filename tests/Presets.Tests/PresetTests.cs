using System;
using System.Collections;
using System.Linq;
using System.Reflection;
using NorvoZo.Drawing;
using Xunit;

public class PresetTests
{
    // As a host does it: the preset classes are internal, so one is made by its class name.
    static Hashtable Apply(string preset, Shape shape)
    {
        Activator.CreateInstance(Assembly.Load("Presets").GetType("Presets." + preset, true), shape);
        return shape.AvLst;
    }

    static string Show(Hashtable avLst) =>
        string.Join(" ", avLst.Keys.Cast<string>().OrderBy(k => k, StringComparer.Ordinal).Select(k => k + "=" + avLst[k]));

    // One preset for each group of presets that set the same defaults (54 groups), taken so that
    // all four ways of writing a preset and both names of the adjustments are among them.
    [Theory]
    [InlineData("PlainShapeOne", "")]
    [InlineData("ArcBandShape", "adj=25000")]
    [InlineData("OneAdjustmentShapeC", "adj=50000")]
    [InlineData("SingleAdjustShape", "adj=16667")]
    [InlineData("DecagonShape", "adj=37500")]
    [InlineData("QuarterAdjustShape", "adj=12500")]
    [InlineData("SingleAdjustmentEighthShape", "adj=8333")]
    [InlineData("ChordShape", "adj=100000")]
    [InlineData("SingleAdjustmentMediumShape", "adj=18750")]
    [InlineData("SingleAdjustmentRoundedShape", "adj=29289")]
    [InlineData("StarBurstShape", "adj=4653")]
    [InlineData("OneAdjustmentShapeB", "adj1=50000")]
    [InlineData("SingleAdjustCornerShape", "adj1=12500")]
    [InlineData("SingleAdjustmentWideShape", "adj1=23520")]
    [InlineData("TwoAdjustmentShapeD", "adj1=50000 adj2=50000")]
    [InlineData("ParallelogramShape", "adj1=16667 adj2=0")]
    [InlineData("TwoAdjustmentSplitShape", "adj1=16667 adj2=50000")]
    [InlineData("DiamondShape", "adj1=16667 adj2=16667")]
    [InlineData("TwoAdjustShapeC", "adj1=8333 adj2=50000")]
    [InlineData("FrameShape", "adj1=50000 adj2=20000")]
    [InlineData("PieSliceShape", "adj1=25000 adj2=16667")]
    [InlineData("TwoAdjustShapeA2", "adj1=15000 adj2=3526")]
    [InlineData("TwoAdjustShapeB2", "adj1=10000 adj2=1763")]
    [InlineData("ThirdsAdjustShape", "adj1=33333 adj2=33333")]
    [InlineData("TrapezoidShape", "adj1=0 adj2=16667")]
    [InlineData("TwoAdjustmentScaledShape", "adj1=23520 adj2=11760")]
    [InlineData("TwoAdjustmentShape", "adj1=2700000 adj2=16200000")]
    [InlineData("TwoAdjustmentShapeB", "adj1=-20833 adj2=62500")]
    [InlineData("TwoAdjustmentShapeE", "adj1=6250 adj2=0")]
    [InlineData("TwoAdjustmentSmallShape", "adj1=25000 adj2=25000")]
    [InlineData("TwoAdjustmentZeroShape", "adj1=0 adj2=16200000")]
    [InlineData("ThreeAdjustmentShapeC", "adj1=25000 adj2=50000 adj3=25000")]
    [InlineData("ThreeAdjustmentShapeG", "adj1=25000 adj2=50000 adj3=12500")]
    [InlineData("ThreeUniformAdjustmentShape", "adj1=25000 adj2=25000 adj3=25000")]
    [InlineData("ThreeAdjustmentLargeShape", "adj1=23520 adj2=6600000 adj3=11760")]
    [InlineData("ThreeAdjustmentScaledShape", "adj1=23520 adj2=5880 adj3=11760")]
    [InlineData("ThreeAdjustmentShape", "adj1=50000 adj2=25000 adj3=16667")]
    [InlineData("ThreeAdjustmentShape2", "adj1=50000 adj2=50000 adj3=50000")]
    [InlineData("ThreeEqualAdjustmentSmallShape", "adj1=22500 adj2=22500 adj3=22500")]
    [InlineData("FourAdjustmentShape", "adj1=25000 adj2=25000 adj3=25000 adj4=64977")]
    [InlineData("FourAdjustShapeB", "adj1=25000 adj2=25000 adj3=12500 adj4=48123")]
    [InlineData("FourAdjustmentShape2", "adj1=18515 adj2=18515 adj3=18515 adj4=48123")]
    [InlineData("BoxWhiteShape", "adj1=25000 adj2=25000 adj3=25000 adj4=43750 adj5=75000")]
    [InlineData("FiveAdjustmentShape", "adj1=12500 adj2=1142319 adj3=20457681 adj4=11942319 adj5=12500")]
    [InlineData("FiveAdjustmentShape2", "adj1=12500 adj2=1142319 adj3=20457681 adj4=10800000 adj5=12500")]
    [InlineData("FiveAdjustShape", "adj1=12500 adj2=-1142319 adj3=1142319 adj4=10800000 adj5=12500")]
    [InlineData("Callout3DShape", "adj=19098 hf=105146 vf=110557")]
    [InlineData("OctagonShape", "adj=34601 hf=102572 vf=105210")]
    [InlineData("GearSixShape", "adj=42533 hf=105146")]
    [InlineData("HeptagonShape", "adj=28868 hf=115470")]
    [InlineData("VerticalAdjustShape", "adj=25000 vf=115470")]
    [InlineData("FlippedAdjustShape", "hf=102572 vf=105210")]
    [InlineData("ShapeWithHeightWidthFormula", "hf=105146 vf=110557")]
    [InlineData("VfShape", "vf=105146")]
    public void PresetGivesItsDefaults(string preset, string defaults)
    {
        Assert.Equal(defaults, Show(Apply(preset, new Shape())));
    }

    [Fact]
    public void StoredValueWinsOverDefault()
    {
        var shape = new Shape();
        shape.LoadedAvLst["adj2"] = 5400000;
        Assert.Equal("adj1=0 adj2=5400000", Show(Apply("TwoAdjustmentZeroShape", shape)));
    }

    [Fact]
    public void StoredValueForNameThePresetLacksIsIgnored()
    {
        var shape = new Shape();
        shape.LoadedAvLst["adj3"] = 1;
        shape.LoadedAvLst["vf"] = 1;
        Assert.Equal("adj=28868 hf=115470", Show(Apply("HeptagonShape", shape)));
    }

    [Fact]
    public void PresetReplacesWhatAnEarlierOneLeftInTheList()
    {
        var shape = new Shape();
        Apply("Callout3DShape", shape);
        Assert.Equal("adj1=0 adj2=16200000", Show(Apply("TwoAdjustmentZeroShape", shape)));
    }

    // Every preset that sets hf or vf also sets its flag, so this one leaves SaveHF off.
    class HfNotSaved : ShapeObject
    {
        public HfNotSaved(Shape e)
        {
            shape = e;
            hf = Helper.FmlaLiteralValue(102572);
            vf = Helper.FmlaLiteralValue(105210);
            SaveVF = true;
            SetLoadedAvLstValues(shape);
        }
    }

    [Fact]
    public void HfVfSavedOnlyWhereTheFlagSaysSo()
    {
        var shape = new Shape();
        new HfNotSaved(shape);
        Assert.Equal("vf=105210", Show(shape.AvLst));
    }
}
