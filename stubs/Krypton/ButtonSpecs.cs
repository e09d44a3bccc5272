// Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which can't be had here:
// KryptonCommand and ButtonSpecAny. A button spec shows as a small button over the right end of its
// text box or combo box (the left end for Edge Near), or on its form's top edge.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public class KryptonCommand : Component
    {
        private string text = "";
        private bool isChecked, enabled = true;
        public string Text { get => text; set { text = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool Checked { get => isChecked; set { isChecked = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool Enabled { get => enabled; set { enabled = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public Image ImageSmall { get; set; }
        public Image ImageLarge { get; set; }
        public event EventHandler Execute;
        internal event EventHandler Changed;
        public void PerformExecute() => Execute?.Invoke(this, EventArgs.Empty);
    }

    /// <summary>
    /// Clicking it toggles the check state (the command's when it has one) of a check button, raises
    /// Click, runs the command's Execute and opens its context menu. Its button shows the command's
    /// Text, Checked and Enabled.
    /// </summary>
    public class ButtonSpecAny : Component
    {
        private KryptonCommand command;
        private ButtonCheckState check;
        private ButtonEnabled enabled = ButtonEnabled.Container;
        private bool visible = true;
        private Image image;
        internal readonly List<SpecButton> Buttons = new List<SpecButton>();

        public string UniqueName { get; set; }
        public PaletteButtonSpecStyle Type { get; set; }
        public PaletteRelativeEdgeAlign Edge { get; set; }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        public ButtonCheckState Checked { get => check; set { check = value; Sync(); } }
        public ButtonEnabled Enabled { get => enabled; set { enabled = value; Sync(); } }
        public bool Visible { get => visible; set { visible = value; Sync(); } }
        public Image Image { get => image; set { image = value; Sync(); } }
        public event EventHandler Click;

        public KryptonCommand KryptonCommand
        {
            get => command;
            set
            {
                if (command != null) command.Changed -= OnCommandChanged;
                command = value;
                if (command != null) command.Changed += OnCommandChanged;
                Sync();
            }
        }

        private void OnCommandChanged(object sender, EventArgs e) => Sync();

        private void Sync() { foreach (var b in Buttons) b.Owner?.Place(); }

        internal string ShownText =>
            !string.IsNullOrEmpty(command?.Text) ? command.Text : Type == PaletteButtonSpecStyle.Close ? "\u00D7"
            : KryptonContextMenu != null ? "\u25BE" : ShownImage == null ? "..." : "";
        internal Image ShownImage => image ?? command?.ImageSmall;
        internal bool ShownChecked => check != ButtonCheckState.NotCheckButton && (command != null ? command.Checked : check == ButtonCheckState.Checked);
        internal bool ShownEnabled => command != null ? command.Enabled : enabled != ButtonEnabled.False;

        internal void PerformClick(Control button)
        {
            if (check != ButtonCheckState.NotCheckButton)
            {
                if (command != null) command.Checked = !command.Checked;
                else Checked = check == ButtonCheckState.Checked ? ButtonCheckState.Unchecked : ButtonCheckState.Checked;
            }
            Click?.Invoke(this, EventArgs.Empty);
            command?.PerformExecute();
            KryptonContextMenu?.Show(button, new Point(0, button.Height));
        }
    }

    public class ButtonSpecCollection : Collection<ButtonSpecAny>
    {
        private readonly SpecStrip strip;
        internal ButtonSpecCollection(SpecStrip strip) { this.strip = strip; }
        public void AddRange(ButtonSpecAny[] specs) { foreach (var s in specs) Add(s); }
        protected override void InsertItem(int index, ButtonSpecAny item) { base.InsertItem(index, item); strip.Add(item); }
    }

    /// <summary>The buttons of one control's specs, kept as siblings in front of it (or on the form itself).</summary>
    internal sealed class SpecStrip
    {
        private readonly Control owner;
        private readonly bool onForm;
        private readonly int rightInset;
        private readonly List<SpecButton> buttons = new List<SpecButton>();
        internal bool OwnerVisible = true;

        internal SpecStrip(Control owner, bool onForm, int rightInset = 0)
        {
            this.owner = owner; this.onForm = onForm; this.rightInset = rightInset;
            EventHandler place = (s, e) => Place();
            owner.ParentChanged += place; owner.LocationChanged += place; owner.SizeChanged += place; owner.EnabledChanged += place;
        }

        internal void Add(ButtonSpecAny spec)
        {
            var b = new SpecButton(spec, this);
            spec.Buttons.Add(b);
            buttons.Add(b);
            Place();
        }

        internal void Place()
        {
            var host = onForm ? owner : owner.Parent;
            if (host == null || buttons.Count == 0) return;
            int top = onForm ? 0 : owner.Top, height = onForm ? 22 : owner.Height;
            int right = onForm ? owner.ClientSize.Width : owner.Right - rightInset, left = onForm ? 0 : owner.Left;
            for (int i = buttons.Count - 1; i >= 0; i--)
            {
                var b = buttons[i];
                if (b.Parent != host) host.Controls.Add(b);
                b.Sync(onForm || owner.Enabled);
                b.Visible = b.Spec.Visible && OwnerVisible;
                if (!b.Spec.Visible || !OwnerVisible) continue;
                b.Size = new Size(Math.Max(height, TextRenderer.MeasureText(b.Text, b.Font).Width + 10 + (b.Image?.Width ?? 0)), height);
                if (b.Spec.Edge == PaletteRelativeEdgeAlign.Near) { b.Location = new Point(left, top); left += b.Width; }
                else { right -= b.Width; b.Location = new Point(right, top); }
                if (onForm) b.Anchor = b.Spec.Edge == PaletteRelativeEdgeAlign.Near ? AnchorStyles.Top | AnchorStyles.Left : AnchorStyles.Top | AnchorStyles.Right;
                b.BringToFront();
            }
        }
    }

    internal sealed class SpecButton : CheckBox
    {
        internal readonly ButtonSpecAny Spec;
        internal readonly SpecStrip Owner;

        internal SpecButton(ButtonSpecAny spec, SpecStrip owner)
        {
            Spec = spec; Owner = owner;
            Appearance = Appearance.Button; AutoCheck = false; TabStop = false;
            TextAlign = ContentAlignment.MiddleCenter; TextImageRelation = TextImageRelation.ImageBeforeText;
            Padding = Padding.Empty; Margin = Padding.Empty;
        }

        internal void Sync(bool ownerEnabled)
        {
            Text = Spec.ShownText;
            Image = Spec.ShownImage;
            Checked = Spec.ShownChecked;
            Enabled = ownerEnabled && Spec.ShownEnabled;
        }

        protected override void OnClick(EventArgs e) { base.OnClick(e); Spec.PerformClick(this); }

        // Placed from its owner's bounds, which are scaled already.
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified) { }
    }
}
