// Stand-in for the protection runtime that 001_COMERCIAL and 006_UpdateDBTP call; it is not in the
// repository. It decodes nothing: every value method returns the same neutral value (Neutral, in
// Values.cs: 1, valid for each type the callers ask for), whatever its argument, and every guard
// returns without effect. Only the classes and members the files call.

using System.IO;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

/// <summary>
/// The one value every value method returns, whatever its argument: 1. It is an Integer wherever the
/// callers compute, compare or index with it (1 rather than 0: with 0 the step of the coupon loop in
/// FrmIng22 and the page count in its label print job never move), and a valid value of each type the
/// callers convert it to: that type's 1, but for a font's GraphicsUnit, whose 1 (Display) a font
/// refuses: there it is Point, the unit a font takes when none is given. Visual Basic converts a
/// structure only to a type it names, so each type the callers ask for is listed. Nothing (the default)
/// stands for 0, as for an Integer.
/// </summary>
public struct Neutral
{
    internal static readonly Neutral Value = new Neutral(1);
    readonly int value;
    Neutral(int value) { this.value = value; }
    public static implicit operator int(Neutral value) { return value.value; }
    public static explicit operator GraphicsUnit(Neutral value) { return GraphicsUnit.Point; }
    public static explicit operator bool(Neutral value) { return value.value != 0; }
    public static explicit operator byte(Neutral value) { return (byte)value.value; }
    public static explicit operator short(Neutral value) { return (short)value.value; }
    public static explicit operator uint(Neutral value) { return (uint)value.value; }
    public static explicit operator FontStyle(Neutral value) { return (FontStyle)value.value; }
    public static explicit operator ContentAlignment(Neutral value) { return (ContentAlignment)value.value; }
    public static explicit operator FileMode(Neutral value) { return (FileMode)value.value; }
    public static explicit operator AnchorStyles(Neutral value) { return (AnchorStyles)value.value; }
    public static explicit operator Appearance(Neutral value) { return (Appearance)value.value; }
    public static explicit operator AutoCompleteMode(Neutral value) { return (AutoCompleteMode)value.value; }
    public static explicit operator AutoCompleteSource(Neutral value) { return (AutoCompleteSource)value.value; }
    public static explicit operator AutoScaleMode(Neutral value) { return (AutoScaleMode)value.value; }
    public static explicit operator AutoSizeMode(Neutral value) { return (AutoSizeMode)value.value; }
    public static explicit operator BorderStyle(Neutral value) { return (BorderStyle)value.value; }
    public static explicit operator CharacterCasing(Neutral value) { return (CharacterCasing)value.value; }
    public static explicit operator ComboBoxStyle(Neutral value) { return (ComboBoxStyle)value.value; }
    public static explicit operator DataGridViewAutoSizeColumnMode(Neutral value) { return (DataGridViewAutoSizeColumnMode)value.value; }
    public static explicit operator DataGridViewCellBorderStyle(Neutral value) { return (DataGridViewCellBorderStyle)value.value; }
    public static explicit operator DataGridViewColumnHeadersHeightSizeMode(Neutral value) { return (DataGridViewColumnHeadersHeightSizeMode)value.value; }
    public static explicit operator DataGridViewColumnSortMode(Neutral value) { return (DataGridViewColumnSortMode)value.value; }
    public static explicit operator DataGridViewContentAlignment(Neutral value) { return (DataGridViewContentAlignment)value.value; }
    public static explicit operator DataGridViewEditMode(Neutral value) { return (DataGridViewEditMode)value.value; }
    public static explicit operator DataGridViewRowHeadersWidthSizeMode(Neutral value) { return (DataGridViewRowHeadersWidthSizeMode)value.value; }
    public static explicit operator DataGridViewSelectionMode(Neutral value) { return (DataGridViewSelectionMode)value.value; }
    public static explicit operator DataGridViewTriState(Neutral value) { return (DataGridViewTriState)value.value; }
    public static explicit operator DateTimePickerFormat(Neutral value) { return (DateTimePickerFormat)value.value; }
    public static explicit operator FlatStyle(Neutral value) { return (FlatStyle)value.value; }
    public static explicit operator FormBorderStyle(Neutral value) { return (FormBorderStyle)value.value; }
    public static explicit operator FormStartPosition(Neutral value) { return (FormStartPosition)value.value; }
    public static explicit operator HorizontalAlignment(Neutral value) { return (HorizontalAlignment)value.value; }
    public static explicit operator ImageLayout(Neutral value) { return (ImageLayout)value.value; }
    public static explicit operator ImeMode(Neutral value) { return (ImeMode)value.value; }
    public static explicit operator PictureBoxSizeMode(Neutral value) { return (PictureBoxSizeMode)value.value; }
    public static explicit operator RightToLeft(Neutral value) { return (RightToLeft)value.value; }
    public static explicit operator ScrollBars(Neutral value) { return (ScrollBars)value.value; }
    public static explicit operator TextImageRelation(Neutral value) { return (TextImageRelation)value.value; }
    public static explicit operator ToolStripGripStyle(Neutral value) { return (ToolStripGripStyle)value.value; }
    public static explicit operator ToolStripItemImageScaling(Neutral value) { return (ToolStripItemImageScaling)value.value; }
    public static explicit operator ToolStripRenderMode(Neutral value) { return (ToolStripRenderMode)value.value; }
    public static bool operator ==(Neutral left, int right) { return left.value == right; }
    public static bool operator !=(Neutral left, int right) { return left.value != right; }
    public static bool operator ==(int left, Neutral right) { return left == right.value; }
    public static bool operator !=(int left, Neutral right) { return left != right.value; }
    public static int operator +(int left, Neutral right) { return left + right.value; }
    public static int operator -(int left, Neutral right) { return left - right.value; }
    public static int operator -(Neutral left, int right) { return left.value - right; }
    public static int operator &(Neutral left, int right) { return left.value & right; }
    [SpecialName] public static string op_Concatenate(string left, Neutral right) { return left + right.value; }
    public static bool operator ==(Neutral left, Neutral right) { return left.value == right.value; }
    public static bool operator !=(Neutral left, Neutral right) { return left.value != right.value; }
    public override string ToString() { return value.ToString(); }
    public override bool Equals(object obj) { return obj is Neutral && ((Neutral)obj).value == value; }
    public override int GetHashCode() { return value; }
}

public static class Constant01 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant02 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant03 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant04 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant05 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant06 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant07 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant08 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant09 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant10 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant11 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant12 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant13 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant14 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant15 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant16 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant17 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant18 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant19 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant20 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant21 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant22 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant23 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant24 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant25 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant26 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant27 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant28 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant29 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant30 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant31 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant32 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant33 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant34 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant35 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant36 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant37 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant38 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant39 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant40 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant41 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant42 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant43 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant44 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant45 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant46 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant47 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant48 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant49 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant50 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant51 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant52 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant53 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant54 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant55 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant56 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant57 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant58 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant59 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant60 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant61 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant62 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant63 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant64 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant65 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant66 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant67 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant68 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant69 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant70 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant71 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant72 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant73 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant74 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant75 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant76 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant77 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant78 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant79 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant80 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant81 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant82 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant83 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant84 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant85 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant86 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant87 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant88 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant89 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant90 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant91 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant92 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant93 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant94 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant95 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant96 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Constant98 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class ExpandFlag { public static Neutral Evaluate(int value) { return Neutral.Value; } }
public static class IntKey01 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey02 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey03 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey04 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey05 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey06 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey07 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey08 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey09 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey10 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey11 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey12 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey13 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey14 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey15 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey16 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey17 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey18 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey19 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey20 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey21 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey22 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey23 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey24 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey25 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey26 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey27 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey28 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey29 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey30 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey31 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey32 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey33 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey34 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey35 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey36 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey37 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey38 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey39 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey40 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey41 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey42 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey43 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey44 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey45 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey46 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey47 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey48 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey49 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey50 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey51 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey52 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey53 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey54 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey55 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey56 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey57 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey58 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey59 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey60 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey61 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey62 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey63 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey64 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey65 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey66 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey67 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey68 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey69 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey70 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey71 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey72 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey73 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey74 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey75 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey76 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey77 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey78 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey79 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey80 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey81 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey82 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey83 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey84 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey85 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey86 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey87 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey88 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey89 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey90 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey91 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey92 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey93 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey94 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey95 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey96 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey97 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey98 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class IntKey99 { public static Neutral Decode(int value) { return Neutral.Value; } }
public static class LayoutConstant01 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant02 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant03 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant04 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant05 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant06 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant07 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant08 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant09 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant10 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant11 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant12 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant13 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant14 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant15 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant16 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant17 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant18 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant19 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant20 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant21 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant22 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant23 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant24 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant25 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant26 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant27 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant28 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant29 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant30 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant31 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant32 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant33 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant34 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant35 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant36 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant37 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant38 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant39 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant40 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant41 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant42 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant43 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant44 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant45 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant46 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant47 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant48 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant49 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant50 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant51 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant52 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant53 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant54 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant55 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant56 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant57 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant58 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant59 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant60 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant61 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant62 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant63 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant64 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant65 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant66 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant67 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant68 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant69 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant70 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant71 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant72 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant73 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant74 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant75 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant76 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant77 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant78 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant79 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant80 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant81 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant82 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant83 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant84 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant85 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant86 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant87 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant88 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant89 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant90 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class LayoutConstant91 { public static Neutral Value(int value) { return Neutral.Value; } }
public static class Numero01 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero02 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero03 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero04 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero05 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero06 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero07 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero08 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero09 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero10 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero11 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero12 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero13 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero14 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero15 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero16 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero17 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero18 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero19 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero20 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero21 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero22 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero23 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero24 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero25 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero26 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero27 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero28 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero29 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero30 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero31 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero32 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero33 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero34 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero35 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero36 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero37 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero38 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero39 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero40 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero41 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero42 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero43 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero44 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero45 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero46 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero47 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero48 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero49 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero50 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero51 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero52 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero53 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero54 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero55 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero56 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero57 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero58 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero59 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero60 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero61 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero62 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero63 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero64 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero65 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero66 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero67 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero68 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero69 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero70 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero71 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero72 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero73 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero74 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero75 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero76 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero77 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero78 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero79 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero80 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class Numero81 { public static Neutral Valor(int value) { return Neutral.Value; } }
public static class OpaqueValue01 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue02 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue03 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue04 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue05 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue06 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue07 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue08 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue09 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue10 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue11 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue12 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue13 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue14 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue15 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue16 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue17 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue18 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue19 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue20 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue21 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue22 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue23 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue24 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue25 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue26 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue27 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue28 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue29 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue30 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue31 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue32 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue33 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue34 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue35 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue36 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue37 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue38 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue39 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue40 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue41 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue42 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue43 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue44 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue45 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue46 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue47 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue48 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue49 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue50 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue51 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue52 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue53 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue54 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue55 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue56 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue57 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue58 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue59 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue60 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue61 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue62 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue63 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue64 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue65 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue66 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue67 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue68 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue69 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class OpaqueValue70 { public static Neutral Get(int value) { return Neutral.Value; } }
public static class TwitterFlag { public static Neutral Evaluate(int value) { return Neutral.Value; } }
