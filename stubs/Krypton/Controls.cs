// Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which can't be had here:
// its controls, each the plain Windows Forms control it dresses, with the members the forms use.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public class KryptonForm : Form
    {
        public KryptonForm() { ButtonSpecs = new ButtonSpecCollection(new SpecStrip(this, true)); }
        public ButtonSpecCollection ButtonSpecs { get; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteBackStyle GroupBackStyle { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public string TextExtra { get; set; }
        public PaletteState StateCommon { get; } = new PaletteState(null);

        // Mono can stack a form's child windows against the order of its Controls; this stacks them as
        // Windows Forms orders them (the first on top), so overlapping labels show as designed.
        protected override void OnShown(System.EventArgs e)
        {
            var children = new Control[Controls.Count];
            Controls.CopyTo(children, 0);
            for (int i = children.Length - 1; i >= 0; i--) children[i].BringToFront();
            base.OnShown(e);
        }

        // A dialog that hides itself ends, as on Windows; Mono then returns from ShowDialog but leaves
        // the forms it disabled for the dialog disabled, so those enabled before are enabled again.
        public new DialogResult ShowDialog()
        {
            var enabled = new System.Collections.Generic.List<Form>();
            foreach (Form f in Application.OpenForms) if (f != this && f.Enabled) enabled.Add(f);
            var result = base.ShowDialog();
            foreach (var f in enabled) f.Enabled = true;
            return result;
        }
    }

    public class KryptonManager : Component
    {
        public KryptonManager() { }
        public KryptonManager(IContainer container) { container?.Add(this); }
        public PaletteModeManager GlobalPaletteMode { get; set; }
    }

    public static class KryptonMessageBox
    {
        public static DialogResult Show(string text, string caption = "", MessageBoxButtons buttons = MessageBoxButtons.OK, MessageBoxIcon icon = MessageBoxIcon.None)
            => MessageBox.Show(text, caption, buttons, icon);
    }

    public class KryptonButton : Button
    {
        public KryptonButton() { Values = new KryptonValues(this); }
        public KryptonValues Values { get; }
        public PaletteMode PaletteMode { get; set; }
    }

    /// <summary>A split button: its arrow part opens its KryptonContextMenu below it, the rest raises Click.</summary>
    public class KryptonDropButton : KryptonButton
    {
        private const int ArrowWidth = 16;
        private bool onArrow;
        public KryptonDropButton() { Padding = new Padding(0, 0, ArrowWidth, 0); }
        public KryptonContextMenu KryptonContextMenu { get; set; }

        protected override void OnMouseDown(MouseEventArgs e) { onArrow = e.X >= Width - ArrowWidth; base.OnMouseDown(e); }

        protected override void OnClick(System.EventArgs e)
        {
            if (onArrow && KryptonContextMenu != null) KryptonContextMenu.Show(this, new Point(0, Height));
            else base.OnClick(e);
            onArrow = false;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int x = Width - ArrowWidth, y = Height / 2;
            e.Graphics.DrawLine(SystemPens.ControlDark, x, 4, x, Height - 5);
            e.Graphics.FillPolygon(Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText,
                new[] { new Point(x + 4, y - 2), new Point(x + 12, y - 2), new Point(x + 8, y + 2) });
        }
    }

    public class KryptonLabel : Label
    {
        private LabelStyle style;
        public KryptonLabel()
        {
            AutoSize = true; BackColor = Color.Transparent;
            Values = new KryptonValues(this); StateCommon = new PaletteState(this); StateNormal = new PaletteState(this);
        }
        public KryptonValues Values { get; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; }
        public PaletteState StateNormal { get; }
        public LabelStyle LabelStyle { get => style; set { style = value; Styles.Apply(this, value); } }
    }

    public class KryptonLinkLabel : LinkLabel
    {
        public KryptonLinkLabel() { AutoSize = true; BackColor = Color.Transparent; Values = new KryptonValues(this); }
        public KryptonValues Values { get; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState OverrideNotVisited { get; } = new PaletteState(null);
        public PaletteState OverrideVisited { get; } = new PaletteState(null);
        public PaletteState OverridePressed { get; } = new PaletteState(null);
    }

    public class KryptonCheckBox : CheckBox
    {
        private LabelStyle style;
        public KryptonCheckBox() { AutoSize = true; BackColor = Color.Transparent; Values = new KryptonValues(this); StateCommon = new PaletteState(this); }
        public KryptonValues Values { get; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; }
        public LabelStyle LabelStyle { get => style; set { style = value; Styles.Apply(this, value); } }
    }

    public class KryptonRadioButton : RadioButton
    {
        public KryptonRadioButton() { AutoSize = true; BackColor = Color.Transparent; Values = new KryptonValues(this); }
        public KryptonValues Values { get; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonTextBox : TextBox
    {
        private readonly SpecStrip strip;
        public KryptonTextBox() { strip = new SpecStrip(this, false); ButtonSpecs = new ButtonSpecCollection(strip); }
        public ButtonSpecCollection ButtonSpecs { get; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; } = new PaletteState(null);
        protected override void SetVisibleCore(bool value) { base.SetVisibleCore(value); if (strip != null) { strip.OwnerVisible = value; strip.Place(); } }
    }

    /// <summary>Its button specs sit left of the drop-down arrow.</summary>
    public class KryptonComboBox : ComboBox, ISupportInitialize
    {
        private readonly SpecStrip strip;
        public KryptonComboBox() { strip = new SpecStrip(this, false, SystemInformation.VerticalScrollBarWidth + 2); ButtonSpecs = new ButtonSpecCollection(strip); }
        public ButtonSpecCollection ButtonSpecs { get; }
        public PaletteMode PaletteMode { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        protected override void SetVisibleCore(bool value) { base.SetVisibleCore(value); if (strip != null) { strip.OwnerVisible = value; strip.Place(); } }
    }

    public class KryptonNumericUpDown : NumericUpDown
    {
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; } = new PaletteState(null);
    }

    /// <summary>Lists KryptonListItems by their ShortText.</summary>
    public class KryptonListBox : ListBox
    {
        public PaletteMode PaletteMode { get; set; }
        public new PaletteBorderStyle BorderStyle { get; set; }
    }

    public class KryptonListItem : Component
    {
        public string ShortText { get; set; }
        public string LongText { get; set; }
        public Image Image { get; set; }
        public override string ToString() => ShortText;
    }

    /// <summary>A group box whose Panel holds its controls and whose Values.Description is its caption.</summary>
    public class KryptonGroupBox : GroupBox, ISupportInitialize
    {
        public KryptonGroupBox()
        {
            Values = new KryptonValues(this); StateCommon = new PaletteState(this);
            Panel = new KryptonGroupPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
        }
        public KryptonGroupPanel Panel { get; }
        public KryptonValues Values { get; }
        /// <summary>Krypton's own Text, not shown; the caption is Values.Description.</summary>
        public new string Text { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; }
        public LabelStyle CaptionStyle { get; set; }
        public PaletteBackStyle GroupBackStyle { get; set; }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class KryptonGroupPanel : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
}
