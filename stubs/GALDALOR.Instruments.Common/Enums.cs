// Stand-in for the enums of GALDALOR.Instruments.Common (the LED's missing base library).
// Only the members the LED sources and the program's designers name. Where the LED code and the
// designers use two names for one behaviour, both names share one value (StepMode = Bar,
// BinaryMode = Word; Circle = Ellipse), since the LED paints only for Bar or Word.
namespace GALDALOR.Instruments.Common
{
    public enum DisplayOrientation { Auto = 0, Horizontal = 1, Vertical = 2 }

    public enum DisplayDirection { LeftToRight = 0, RightToLeft = 1, LeftRightBottomTop = 2 }

    public enum LEDMode
    {
        StepMode = 0, Bar = 0, Vertical_Up = 0,
        BinaryMode = 1, Word = 1
    }

    public enum LEDShapeStyle { Circle = 0, Ellipse = 0, Rectangle = 1, Diamond = 2, Custom = 3 }

    // Solid: the outline drawn in BorderColor, BorderWidth wide (LED.cs BorderColor description).
    public enum BevelTypeEnum { None = 0, Solid = 1 }

    public enum BackgroundScale { KeepRatio = 0 }

    public enum FillType { BackColor = 0, Image = 1 }
}
