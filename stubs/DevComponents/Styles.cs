// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the style and
// settings objects that the product's controls expose. Styles only keep their values; the input
// button settings tell their owner when they change, so it can show or hide the button.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace DevComponents.DotNetBar
{
    public class ElementStyle : Component
    {
        public string Name { get; set; } = "";
        public string Class { get; set; } = "";
        public eCornerType CornerType { get; set; }
        public eStyleBorderType Border { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public eStyleBorderType BorderLeft { get; set; }
        public eStyleBorderType BorderRight { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public Color BorderColor { get; set; }
        public eColorSchemePart BorderTopColorSchemePart { get; set; }
        public int BorderTopWidth { get; set; }
        public Color BackColor { get; set; }
        public eColorSchemePart BackColorSchemePart { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public int BackColorGradientAngle { get; set; }
        public Color TextColor { get; set; }
        public Font Font { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public bool WordWrap { get; set; }
    }

    public class ColorEx
    {
        public Color Color { get; set; }
        public eColorSchemePart ColorSchemePart { get; set; }
    }

    public class ItemStyle
    {
        public StringAlignment Alignment { get; set; }
        public ColorEx BackColor1 { get; } = new ColorEx();
        public ColorEx BackColor2 { get; } = new ColorEx();
        public ColorEx BorderColor { get; } = new ColorEx();
        public ColorEx ForeColor { get; } = new ColorEx();
        public int GradientAngle { get; set; }
        public eBorderType Border { get; set; }
    }

    /// <summary>A button inside an input control; its owner listens to Changed to show or hide it.</summary>
    public class InputButtonSettings
    {
        bool visible;
        Image image;
        internal event EventHandler Changed;
        public bool Visible { get { return visible; } set { visible = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public Image Image { get { return image; } set { image = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public eShortcut Shortcut { get; set; }
    }

    public class ShortcutsCollection : List<eShortcut> { }

    public class SuperTooltipInfo
    {
        readonly string[] texts;
        public SuperTooltipInfo(string headerText, string footerText, string bodyText) { texts = new[] { headerText, bodyText, footerText }; }
        public SuperTooltipInfo(string headerText, string footerText, string bodyText, Image bodyImage, Image footerImage, eTooltipColor color)
            : this(headerText, footerText, bodyText) { }
        public SuperTooltipInfo(string headerText, string footerText, string bodyText, Image bodyImage, Image footerImage, eTooltipColor color,
            bool headerVisible, bool footerVisible, Size customSize)
            : this(headerText, footerText, bodyText) { }

        /// <summary>Header, body and footer on separate lines, the empty ones left out.</summary>
        internal string PlainText()
        {
            string s = "";
            foreach (var part in texts)
                if (!string.IsNullOrEmpty(part)) s += (s.Length > 0 ? Environment.NewLine : "") + part;
            return s;
        }
    }

    public class EllipticalShapeDescriptor { }
}
