namespace Cyvotor.ERP;

using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using Microsoft.VisualBasic.CompilerServices;

[DesignerGenerated]
public class Form2 : Form
{
    private IContainer components;

    // Methods
    public Form2()
    {
        this.InitializeComponent();
    }

    [DebuggerNonUserCode]
    protected override void Dispose(bool disposing)
    {
        try
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
        }
        finally
        {
            base.Dispose(disposing);
        }
    }

    [DebuggerStepThrough]
    private void InitializeComponent()
    {
        this.ButtonX1 = new ButtonX();
        this.TextBoxX1 = new TextBoxX();
        base.SuspendLayout();
        this.ButtonX1.AccessibleRole = AccessibleRole.PushButton;
        this.ButtonX1.ColorTable = eButtonColor.OrangeWithBackground;
        this.ButtonX1.Location = new Point(0x4c, 0x5e);
        this.ButtonX1.Name = "ButtonX1";
        this.ButtonX1.Size = new Size(0x4b, 0x17);
        this.ButtonX1.Style = eDotNetBarStyle.StyleManagerControlled;
        this.ButtonX1.TabIndex = 0;
        this.ButtonX1.Text = "ButtonX1";
        this.TextBoxX1.Border.Class = "TextBoxBorder";
        this.TextBoxX1.Border.CornerType = eCornerType.Square;
        this.TextBoxX1.Location = new Point(0x3e, 0x2f);
        this.TextBoxX1.Name = "TextBoxX1";
        this.TextBoxX1.PreventEnterBeep = true;
        this.TextBoxX1.Size = new Size(0x64, 20);
        this.TextBoxX1.TabIndex = 1;
        this.AutoScaleDimensions = new SizeF(6f, 13f);
        this.AutoScaleMode = AutoScaleMode.Font;
        this.ClientSize = new Size(0x11c, 0x105);
        this.Controls.Add(this.TextBoxX1);
        this.Controls.Add(this.ButtonX1);
        this.Name = "Form2";
        this.Text = "Form2";
        base.ResumeLayout(false);
    }

    // Properties
    internal virtual ButtonX ButtonX1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

    internal virtual TextBoxX TextBoxX1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }
}
