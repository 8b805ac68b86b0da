/*
 * Tests drive the LED control through its properties and protected input handlers, then check what
 * it paints. Make builds each control with one style that is red when lit and blue when unlit, on
 * a black background, and sets NumLeds after that style exists. Row paints the control through
 * Paint and turns one sampled pixel per segment into a character through Code, so most assertions
 * compare short strings. Driven subclasses the control to reach its protected key, wheel and mouse
 * handlers. The last test sets the control up without Make, between BeginInit and EndInit.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using GALDALOR.Instruments.Common;
using Xunit;
using LEDControl = GALDALOR.Instruments.LED.LED;

// The LED's job: it shows its Value as lit and unlit segments. Each test paints the control into a
// bitmap and reads the centre of every segment cell: '#' = on colour (red), 'o' = off colour (blue).
// Rows read left to right; columns read top to bottom.
public class LEDTests
{
    static LEDControl Make(int n, int w, int h, LEDMode mode = LEDMode.StepMode) => Make<LEDControl>(n, w, h, mode);

    /// <summary>
    /// The new() constraint lets the Driven subclass get the same set-up as a plain LED.
    /// </summary>
    static T Make<T>(int n, int w, int h, LEDMode mode = LEDMode.StepMode) where T : LEDControl, new()
    {
        // A black back colour matches none of Code's colours, so background and spacing gaps read
        // as '.'.
        var led = new T { Size = new Size(w, h), Mode = mode, BackColor = Color.Black, Spacing = 2 };
        led.Styles.Create("Style1", "[none]", "[none]", Color.Red, Color.Blue, LEDShapeStyle.Rectangle);
        led.NumLeds = n;
        return led;
    }

    static Bitmap Paint(LEDControl led)
    {
        var bmp = new Bitmap(led.Width, led.Height);
        // DrawToBitmap renders the control into the bitmap without showing it in a window.
        led.DrawToBitmap(bmp, new Rectangle(0, 0, led.Width, led.Height));
        return bmp;
    }

    /// <summary>
    /// The checks run in order, so pure red gives '#' before the dark-red check is reached, and 'r'
    /// only catches reds with R from 101 to 200. Gold (255, 215, 0) fails the first two checks on
    /// its green and blue and gives 'g'. Black and mixed colours give '.'.
    /// </summary>
    static char Code(Color c)
    {
        if (c.R > 200 && c.G < 60 && c.B < 60) return '#';
        if (c.B > 200 && c.R < 60 && c.G < 60) return 'o';
        if (c.R > 200 && c.G > 150 && c.B < 60) return 'g';
        if (c.R > 100 && c.G < 30 && c.B < 30) return 'r';
        return '.';
    }

    static string Row(LEDControl led, bool vertical = false)
    {
        using (var bmp = Paint(led))
        {
            int n = led.NumLeds;
            // Sample i sits at the centre of cell i. With 8 segments over 160 pixels, x is 10, 30
            // and so on up to 150, at y 10. Vertically the same formula walks down the height, so
            // a column lit from the bottom puts its lit cells at the end of the string.
            return new string(Enumerable.Range(0, n).Select(i => vertical
                ? Code(bmp.GetPixel(led.Width / 2, (int) ((i + 0.5) * led.Height / n)))
                : Code(bmp.GetPixel((int) ((i + 0.5) * led.Width / n), led.Height / 2))).ToArray());
        }
    }

    [Fact]
    public void An_LED_shows_its_value()
    {
        // At 160 by 20 the control is wider than tall, so the segments lie in a row.
        var led = Make(8, 160, 20);
        led.Value = 3;
        Assert.Equal("###ooooo", Row(led));
        led.Value = 6;
        Assert.Equal("######oo", Row(led));
        led.Value = 0;
        Assert.Equal("oooooooo", Row(led));
    }

    [Fact]
    public void Step_mode_lights_the_first_Value_segments_binary_mode_lights_bit_i_on_segment_i()
    {
        var led = Make(8, 160, 20, LEDMode.BinaryMode);
        // 5 is binary 101, so bits 0 and 2 light segments 0 and 2. 130 is 10000010, which lights
        // segments 1 and 7.
        led.Value = 5;
        Assert.Equal("#o#ooooo", Row(led));
        led.Value = 130;
        Assert.Equal("o#ooooo#", Row(led));
        // After switching back to step mode, the same value 5 lights the first five segments.
        led.Mode = LEDMode.StepMode;
        led.Value = 5;
        Assert.Equal("#####ooo", Row(led));
    }

    [Fact]
    public void Value_is_clamped_to_the_segment_count()
    {
        var step = Make(8, 160, 20);
        step.Value = 99;
        // In step mode the upper bound is the segment count, 8.
        Assert.Equal(8, step.Value);
        Assert.Equal("########", Row(step));
        step.Value = -5;
        Assert.Equal(0, step.Value);

        var bin = Make(8, 160, 20, LEDMode.BinaryMode);
        bin.Value = 1000;
        // In binary mode the upper bound is the largest value 8 bits can hold: 2 to the 8th minus
        // 1, which is 255.
        Assert.Equal(255, bin.Value);

        // While the designer initializes, only the lower bound applies.
        ((ISupportInitialize) step).BeginInit();
        step.Value = 50;
        Assert.Equal(50, step.Value);
        ((ISupportInitialize) step).EndInit();
    }

    [Fact]
    public void Direction_RightToLeft_fills_from_the_other_end()
    {
        var step = Make(8, 160, 20);
        step.Direction = DisplayDirection.RightToLeft;
        step.Value = 3;
        // Step value 3 lights the last three cells instead of the first three.
        Assert.Equal("ooooo###", Row(step));

        var bin = Make(8, 160, 20, LEDMode.BinaryMode);
        bin.Direction = DisplayDirection.RightToLeft;
        bin.Value = 5;
        // Bits 0 and 2 of 5 are counted from the right end, so they light cells 7 and 5.
        Assert.Equal("ooooo#o#", Row(bin));
    }

    [Fact]
    public void Orientation_Auto_follows_the_size_and_a_column_fills_from_the_bottom()
    {
        // At 20 by 200 the control is taller than wide, so Auto lays the segments in a column.
        // Read top to bottom, the three lit segments at the bottom come last.
        var tall = Make(8, 20, 200);
        tall.Value = 3;
        Assert.Equal("ooooo###", Row(tall, vertical: true));

        // A square control stays horizontal under Auto. Forcing Vertical moves segment 0 to the
        // bottom cell.
        var square = Make(4, 200, 200);
        square.Value = 1;
        Assert.Equal("#ooo", Row(square));
        square.Orientation = DisplayOrientation.Vertical;
        Assert.Equal("ooo#", Row(square, vertical: true));
    }

    [Fact]
    public void NumLeds_sets_the_segment_count_within_its_limits()
    {
        var led = Make(8, 160, 20);
        led.NumLeds = 4;
        led.Value = 2;
        Assert.Equal("##oo", Row(led));
        // A count of 0 is refused and the count stays 4. A count of 500 is cut to 100 in step mode
        // and to 32 in binary mode.
        led.NumLeds = 0;
        Assert.Equal(4, led.NumLeds);
        led.NumLeds = 500;
        Assert.Equal(100, led.NumLeds);
        var bin = Make(8, 160, 20, LEDMode.BinaryMode);
        bin.NumLeds = 500;
        Assert.Equal(32, bin.NumLeds);
    }

    [Fact]
    public void Spacing_leaves_background_between_segments()
    {
        var led = Make(4, 200, 20);
        led.Spacing = 10;
        led.Value = 4;
        using (var bmp = Paint(led))
        {
            // Cells are 40 wide on a 50 step: 45 is a gap, 20 is inside the first segment.
            Assert.Equal('.', Code(bmp.GetPixel(45, 10)));
            Assert.Equal('#', Code(bmp.GetPixel(20, 10)));
        }
        // With no spacing the cells are 50 wide and touch, so x 45 falls inside lit segment 0.
        led.Spacing = 0;
        using (var bmp = Paint(led))
            Assert.Equal('#', Code(bmp.GetPixel(45, 10)));
    }

    [Fact]
    public void Styles_give_each_segment_its_colours_and_shape()
    {
        var led = Make(4, 200, 20);
        led.Value = 1;
        // Styles[0] is the Style1 made by Make. Only its on colour changes, so lit segment 0 reads
        // 'g' and the rest stay blue.
        led.Styles[0].OnColor = Color.Gold;
        Assert.Equal("gooo", Row(led));

        // A segment shows the style named by its StyleID; an unknown name paints a dark red block.
        led.Styles.Create("Style2", "[none]", "[none]", Color.Red, Color.Red, LEDShapeStyle.Rectangle);
        led.LEDs[2].StyleID = "Style2";
        led.LEDs[3].StyleID = "nope";
        // Style2 is red whether lit or not, so segment 2 reads '#' even though Value is 1. The
        // unknown name gives 'r'.
        Assert.Equal("go#r", Row(led));

        // Create with a known name updates that style.
        led.Styles.Create("Style2", "[none]", "[none]", Color.Blue, Color.Blue, LEDShapeStyle.Rectangle);
        // There are still two styles. The second Create replaced Style2's colours with blue, so
        // segment 2 now reads 'o'.
        Assert.Equal(2, led.Styles.Count);
        Assert.Equal("goor", Row(led));

        // A circle leaves the corners of its cell to the background, a rectangle fills them.
        using (var bmp = Paint(led))
            Assert.Equal('g', Code(bmp.GetPixel(2, 2)));
        // Pixel (2, 2) lies near the top-left corner of segment 0's cell, which is lit in gold.
        led.Styles[0].ShapeStyle = LEDShapeStyle.Circle;
        using (var bmp = Paint(led))
            Assert.Equal('.', Code(bmp.GetPixel(2, 2)));
    }

    [Fact]
    public void Change_fires_on_every_Value_assignment()
    {
        var led = Make(8, 160, 20);
        int changes = 0;
        led.Change += delegate { changes++; };
        led.Value = 3;
        led.Value = 3;
        led.Value = 99;
        // An equal value (3 twice) and a clamped one (99, stored as 8) each still raise Change,
        // giving 3.
        Assert.Equal(3, changes);
    }

    /// <summary>
    /// Exposes the protected input handlers so tests can feed keys, wheel turns and presses without
    /// a window.
    /// </summary>
    class Driven : LEDControl
    {
        public void Key(Keys key) => OnKeyDown(new KeyEventArgs(key));
        public void Wheel(int delta) => OnMouseWheel(new MouseEventArgs(MouseButtons.None, 0, 0, 0, delta));
        public void Press(int x, int y) => OnMouseDown(new MouseEventArgs(MouseButtons.Left, 1, x, y, 0));
    }

    // Driven by the user: one Change per step, and a binary-mode press before the first segment
    // toggles no bit.
    [Fact]
    public void Keys_and_the_wheel_raise_one_Change_a_step_and_a_press_before_the_start_toggles_nothing()
    {
        var led = Make<Driven>(8, 160, 20);
        // Both inputs are switched on before use. A Right key and a positive wheel delta together
        // take Value from 0 to 2, with one Change each.
        led.KeyboardControl = true;
        led.MouseControl = true;
        int changes = 0;
        led.Change += delegate { changes++; };
        led.Key(Keys.Right);
        led.Wheel(120);
        Assert.Equal(2, led.Value);
        Assert.Equal(2, changes);
        led.Mode = LEDMode.BinaryMode;
        led.Value = 5;
        // x -10 lies left of the control, before segment 0 of a horizontal row, so binary value 5
        // is unchanged.
        led.Press(-10, 10);
        Assert.Equal(5, led.Value);
    }

    // As the simulators use it: designer set-up between BeginInit/EndInit, Styles on = off colour,
    // segments switched one by one by StyleID, in a 19-segment column.
    [Fact]
    public void Simulator_column_shows_the_StyleIDs_from_the_bottom()
    {
        // Built the way designer code sets the control up, not through Make.
        var led = new LEDControl();
        ((ISupportInitialize) led).BeginInit();
        led.BackColor = Color.Black;
        // In the enums shown, (LEDMode) 1 is BinaryMode and (LEDShapeStyle) 0 is Circle.
        led.Mode = (LEDMode) 1;
        led.NumLeds = 19;
        led.Size = new Size(9, 190);
        led.Spacing = 1;
        // Style1 is black both lit and unlit, so its segments read '.' on the black background.
        led.Styles.Create("Style1", "[none]", "[none]", Color.Black, Color.Black, (LEDShapeStyle) 0);
        led.Styles.Create("Style2", "[none]", "[none]", Color.Gold, Color.Gold, (LEDShapeStyle) 0);
        for (int i = 0; i < 19; i++)
            led.LEDs.UpdateItem(i, "Style1");
        ((ISupportInitialize) led).EndInit();
        // Segments 0 to 2 switch to the gold Style2, and segment 0 is the bottom cell.
        for (int i = 0; i < 3; i++)
            led.LEDs[i].StyleID = "Style2";
        string col = Row(led, vertical: true);
        // The 19 cells of 10 pixels are sampled at y 5, 15 and so on up to 185, giving 16 dots
        // above 3 gold cells.
        Assert.Equal(new string('.', 16) + "ggg", col);
    }
}
