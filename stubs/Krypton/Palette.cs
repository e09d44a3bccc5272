// Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which can't be had here:
// the palette and style values the forms set, and the Values/State objects behind them.
// Styles are accepted and mostly look plain; text colours and label fonts are applied.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public enum PaletteMode { Global, Office2007Silver, Office2010Blue, Office2010Silver, Office2010Black }
    public enum PaletteModeManager { Office2007Silver, Office2010Blue, Office2010Silver, Office2010Black }
    public enum LabelStyle { NormalControl, BoldControl, ItalicControl, TitleControl, NormalPanel, BoldPanel }
    public enum HeaderStyle { Primary, Secondary, Form, Calendar }
    public enum PaletteBackStyle { ControlClient, PanelClient, ButtonLowProfile, FormMain, GroupDocument, GroupPanelCustom2, GridBackgroundSheet, GridBackgroundCustom1 }
    public enum PaletteBorderStyle { ButtonButtonSpec, HeaderForm, HeaderSecondary, GridDataCellList }
    [Flags] public enum PaletteDrawBorders { None = 0, Top = 1, Bottom = 2, Left = 4, Right = 8 }
    public enum ButtonEnabled { Container, True, False }
    public enum ButtonCheckState { NotCheckButton, Unchecked, Checked }
    public enum PaletteButtonSpecStyle { Generic, Close }
    public enum PaletteRelativeEdgeAlign { Far, Near }

    /// <summary>Values of a control: Text is the control's own Text; Description is a group box's caption.</summary>
    public class KryptonValues
    {
        private readonly Control owner;
        internal KryptonValues(Control owner) { this.owner = owner; }
        public string Text { get => owner.Text; set => owner.Text = value; }
        public string Description { get => owner.Text; set => owner.Text = value; }
        public Image Image
        {
            get => (owner as ButtonBase)?.Image;
            set { if (owner is ButtonBase b) { b.Image = value; b.TextImageRelation = TextImageRelation.ImageBeforeText; } }
        }
    }

    /// <summary>A text colour pair; Color1, where the owner takes it, becomes the owner's text colour.</summary>
    public class PaletteText
    {
        private readonly Control owner;
        private Color color1;
        internal PaletteText(Control owner) { this.owner = owner; }
        public Color Color1 { get => color1; set { color1 = value; if (owner != null) owner.ForeColor = value; } }
        public Color Color2 { get; set; }
    }

    public class PaletteBorder
    {
        public Color Color1 { get; set; }
        public PaletteDrawBorders DrawBorders { get; set; }
    }

    public class PaletteContent
    {
        internal PaletteContent(Control owner) { ShortText = new PaletteText(owner); LongText = new PaletteText(null); }
        public PaletteText ShortText { get; }
        public PaletteText LongText { get; }
    }

    public class PaletteHeader
    {
        public PaletteBorder Border { get; } = new PaletteBorder();
    }

    /// <summary>StateCommon, StateNormal and the link overrides: ShortText (and Content.ShortText) colour the owner's text.</summary>
    public class PaletteState
    {
        internal PaletteState(Control owner) { ShortText = new PaletteText(owner); Content = new PaletteContent(owner); }
        public PaletteText ShortText { get; }
        public PaletteContent Content { get; }
        public PaletteBorder Border { get; } = new PaletteBorder();
        public PaletteHeader Header { get; } = new PaletteHeader();
    }

    internal static class Styles
    {
        internal static void Apply(Control c, LabelStyle style)
        {
            var f = style == LabelStyle.ItalicControl ? FontStyle.Italic
                : style == LabelStyle.NormalControl || style == LabelStyle.NormalPanel ? FontStyle.Regular : FontStyle.Bold;
            c.Font = new Font(c.Font, f);
        }
    }
}
