// Stand-in for the enumerations of DevComponents DotNetBar that the suite names
// (only the members the code names, plus None/default values where a property needs one).
using System;

namespace DevComponents.DotNetBar
{
    public enum eBackgroundImagePosition { Stretch, Tile }
    public enum eBarImageSize { Default, Medium }
    [Flags] public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }
    public enum eBorderType { None, SingleLine, Etched, RaisedInner, SingleBorder }
    public enum eBubbleButtonAlignment { Top, Bottom }
    public enum eButtonColor { Blue, BlueOrb, BlueWithBackground, Flat, Magenta, MagentaWithBackground, Office2007WithBackground, Orange, OrangeWithBackground }
    public enum eButtonImageListSelection { NotSet = -1 }
    public enum eButtonStyle { Default, ImageAndText }
    public enum eButtonTextAlignment { Center, Left, Right }
    public enum eCheckBoxStyle { CheckBox, RadioButton }
    public enum eColorSchemePart
    {
        None, BarBackground, BarBackground2, BarDockedBorder, BarText, ItemBackground, ItemBackground2, ItemBorder,
        ItemHotBackground, ItemHotBackground2, ItemHotBorder, ItemHotText, ItemPressedBackground, ItemPressedBackground2,
        ItemPressedBorder, ItemPressedText, ItemText, PanelBackColor, PanelBackColor2, PanelBackground, PanelBackground2,
        PanelBorder, PanelText, YellowText
    }
    public enum eCornerType { Square, Rounded }
    public enum eDockSide { None, Left, Top }
    public enum eDotNetBarStyle { Office2003, Office2007, OfficeXP, StyleManagerControlled, VS2005, Windows2000 }
    public enum eExplorerBarStockStyle { Custom, ItemsInBlueGroup }
    public enum eGrabHandleStyle { None, Caption, Office2003, ResizeHandle }
    public enum eHotTrackingStyle { Color, Image }
    public enum eImagePosition { Left, Right, Top, Bottom }
    public enum eLayoutType { Toolbar, DockContainer }
    public enum eMenuVisibility { VisibleAlways }
    public enum eOrientation { Horizontal, Vertical }
    public enum ePopupAnimation { None }
    public enum eShortcut { None, CtrlA, CtrlC, CtrlV, CtrlX, CtrlY, CtrlZ, Del, F1, Ins }
    public enum eSliderLabelPosition { Left, Right }
    public enum eStyleBorderType { None, Single, Solid }
    public enum eStyleTextAlignment { Near, Center, Far }
    public enum eTabItemColor { Default, Blue }
    public enum eTabLayoutType
    {
        Fixed, FixedWithNavigationBox, MultiLineFixed, MultilineFitContainer, MultilineNoNavigationBox, MultilineWithNavigationBox,
        SingleLine, SingleLineAutoSize, SingleLineFit, SingleLineFixed
    }
    public enum eWatermarkBehavior { HideOnFocus, HideNonEmpty, HideNonFocus, HideNonFocused, HideNonInteractive, HideNonMatchingText, HideNonTextOnFocus, AlwaysVisible }
    public enum eEventSource { Code, Mouse, Keyboard }
    /// <summary>The colour scheme a caller passes to the suite's message box.</summary>
    public enum Office2007ColorTable { Blue }
}
