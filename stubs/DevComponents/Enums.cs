// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the enumerations the
// product's files name, with the values they use. Only eShortcut carries meaning (its values are key
// combinations); the others choose looks and are only kept.
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public enum eCornerType { Square, Rounded }
    public enum eStyleBorderType { Default, Single, Solid }
    public enum eDotNetBarStyle { StyleManagerControlled, OfficeXP, VS2005, VS2008, Office2007, Office2010, Windows7, Metro, OfficeMobile2014, Office2016 }
    public enum eButtonColor { Flat, Orange, OrangeWithBackground, BlueWithBackground, BlueOrb, Office2007WithBackground, Magenta, Lime, OfficeMobile2014 }
    public enum eSuperTabStyle
    {
        Office2010BackstageBlue, OneNote2007, VisualStudio2008Dock, VisualStudio2008Document, Office2010BackstageBlack,
        Office2010Dock, WinForm, Windows7, OfficeMobile2014, Office2013, Office2003, VS2010, OutlookBarTab, TabStrip, Tabs, TabControl,
        VS2005Document, VisualStudio2005Document, Windows7TaskBar, ThemedTabSelectedText, BoxOnly, BlueMarble, DotNet, Flat, OfficeTaskDialog, Default
    }
    public enum eButtonStyle { Default, ImageAndText }
    /// <summary>
    /// Only these key combinations are defined in this stub, while DotNetBar's eShortcut offers
    /// many more.
    /// </summary>
    public enum eShortcut
    {
        None = 0,
        F1 = Keys.F1, F2 = Keys.F2,
        CtrlD = Keys.Control | Keys.D, CtrlE = Keys.Control | Keys.E, CtrlG = Keys.Control | Keys.G, CtrlH = Keys.Control | Keys.H,
        CtrlI = Keys.Control | Keys.I, CtrlK = Keys.Control | Keys.K, CtrlL = Keys.Control | Keys.L, CtrlM = Keys.Control | Keys.M,
        CtrlQ = Keys.Control | Keys.Q, CtrlS = Keys.Control | Keys.S, CtrlT = Keys.Control | Keys.T, CtrlV = Keys.Control | Keys.V,
        CtrlShiftD = Keys.Control | Keys.Shift | Keys.D, AltE = Keys.Alt | Keys.E, AltDown = Keys.Alt | Keys.Down
    }
    public enum eTooltipColor { System, Gray, Lemon, Office2003, Office2007, Orange, SuperTip, Yellow }
    public enum eColorSchemePart
    {
        None, BarBackground, BarBackground2, BarDockedBorder, ItemCheckedBackground, ItemHover, ItemPressedBackground, ItemPressedBackground2,
        ItemText, MenuBackground, PanelBackground, PanelBackground2, PanelBorder, PanelText
    }
    public enum eItemAlignment { Near, Center, Far }
    public enum eImagePosition { Left, Right }
    public enum eButtonTextAlignment { Center, Left }
    public enum eBorderType { None, SingleLine, RaisedInner }
    public enum eCollapseDirection { LeftToRight, RightToLeft, TopToBottom }
    public enum eSplitterStyle { Office2007, Mozilla }
    public enum eProgressItemType { Standard, Marquee }
    /// <summary>
    /// This stub defines only Top and Document, while DotNetBar's eDockSide also has sides such as
    /// Left, Right and Bottom.
    /// </summary>
    public enum eDockSide { Top, Document }
    public enum eBarType { ToolBar, StatusBar }
    public enum eStyleTextAlignment { Near, Center, Far }
    public enum eOrientation { Horizontal, Vertical }
    public enum eBallonStyle { Office2007Alert }
    public enum eAlertAnimation { BottomToTop }
    public enum eNotificationMarkPosition { TopLeft, BottomLeft, BottomRight }
    /// <summary>
    /// This stub defines only Top and Bottom, while DotNetBar can also put a tab strip on the left
    /// or right.
    /// </summary>
    public enum eTabStripAlignment { Top, Bottom }
}

namespace DevComponents.DotNetBar.Metro
{
    public enum eMetroTileColor { Default, Blue, Brown, Green, LightGreen, Lime, Magenta, Olive, OliveGreen, Orange, Red, SkyBlue }
}

namespace DevComponents.DotNetBar.Schedule
{
    public enum eCalendarView { Day, Week }
}

namespace DevComponents.DotNetBar.SuperGrid
{
    public enum ExpandButtonType { Triangle }
    public enum RowHeaderVisibility { Hidden }
    public enum GroupBoxLayout { Explorer }
}

namespace DevComponents.DotNetBar.SuperGrid.Style
{
    public enum Alignment { TopRight }
    public enum Tbool { NotSet, True }
}

namespace DevComponents.AdvTree
{
    public enum eNodeExpandVisibility { Auto, Hidden, Visible }
    public enum eView { Tree, Tile }
    public enum eExpandButtonType { Rectangle }
    public enum eCellEditorType { NumericInteger }
}

namespace DevComponents.Editors
{
    public enum eDateTimePickerFormat { Custom = 8 }
}

namespace DevComponents.Editors.DateTimeAdv
{
    public enum eLabelPartAlignment { MiddleLeft, MiddleRight }
}

namespace DevComponents.Tree
{
    public enum eColorSchemePart { BarDockedBorder, ItemPressedBackground2 }
    public enum eCornerType { Square, Rounded }
    public enum eColorSchemeStyle { Office2007 }
    public enum eMapFlow { TopToBottom }
    public enum eStyleBorderType { None, Solid }
    public enum eNodeLayout { Diagram }
}
