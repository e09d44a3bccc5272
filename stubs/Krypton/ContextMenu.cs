// Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which can't be had here:
// KryptonContextMenu and its items, shown as a Windows Forms ContextMenuStrip built afresh on each opening.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public class KryptonContextMenuCollection : Collection<KryptonContextMenuItemBase>
    {
        public void AddRange(KryptonContextMenuItemBase[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, KryptonContextMenuItemBase item) { base.InsertItem(index, item); item.Owner = this; }
        internal void AddTo(ToolStripItemCollection strip) { foreach (var i in this) i.AddTo(strip); }
    }

    public class KryptonContextMenu : Component
    {
        private ContextMenuStrip strip;
        public KryptonContextMenuCollection Items { get; } = new KryptonContextMenuCollection();

        internal void Show(Control control, Point location)
        {
            strip?.Dispose();
            strip = new ContextMenuStrip();
            Items.AddTo(strip.Items);
            strip.Show(control, location);
        }

        public void Close() => strip?.Close();
    }

    public abstract class KryptonContextMenuItemBase : Component
    {
        internal KryptonContextMenuCollection Owner;
        internal abstract void AddTo(ToolStripItemCollection strip);
    }

    public class KryptonContextMenuHeading : KryptonContextMenuItemBase
    {
        public string Text { get; set; }
        public string ExtraText { get; set; }
        internal override void AddTo(ToolStripItemCollection strip)
        {
            var label = new ToolStripLabel(Text);
            label.Font = new Font(label.Font, FontStyle.Bold);
            strip.Add(label);
        }
    }

    public class KryptonContextMenuSeparator : KryptonContextMenuItemBase
    {
        internal override void AddTo(ToolStripItemCollection strip) => strip.Add(new ToolStripSeparator());
    }

    public class KryptonContextMenuItems : KryptonContextMenuItemBase
    {
        public KryptonContextMenuCollection Items { get; } = new KryptonContextMenuCollection();
        internal override void AddTo(ToolStripItemCollection strip) => Items.AddTo(strip);
    }

    public class KryptonContextMenuItem : KryptonContextMenuItemBase
    {
        public string Text { get; set; }
        public Image Image { get; set; }
        public event EventHandler Click;
        internal override void AddTo(ToolStripItemCollection strip)
        {
            var item = new ToolStripMenuItem(Text, Image);
            item.Click += (s, e) => Click?.Invoke(this, EventArgs.Empty);
            strip.Add(item);
        }
    }

    /// <summary>Checking one unchecks the other radio buttons of its collection; clicking checks it.</summary>
    public class KryptonContextMenuRadioButton : KryptonContextMenuItemBase
    {
        private bool isChecked;
        public string Text { get; set; }
        public string ExtraText { get; set; }
        public bool Enabled { get; set; } = true;
        public event EventHandler CheckedChanged;
        public event EventHandler Click;

        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                if (value && Owner != null)
                    foreach (var other in Owner.OfType<KryptonContextMenuRadioButton>().Where(o => o != this)) other.Checked = false;
                CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        internal override void AddTo(ToolStripItemCollection strip)
        {
            var item = new ToolStripMenuItem(Text) { Checked = isChecked, Enabled = Enabled };
            item.Click += (s, e) => { Checked = true; Click?.Invoke(this, EventArgs.Empty); };
            strip.Add(item);
        }
    }
}
