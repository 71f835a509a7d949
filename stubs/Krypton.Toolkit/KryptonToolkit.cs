// Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves.
// Each Krypton control is the plain WinForms control it stands for, with only the members that
// GasFit and WebUpdate call. Palette and style settings only change looks, so they are kept as values.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public enum PaletteMode { ProfessionalOffice2003, Office2007Blue, Office2007Black, Office2010Blue }

    public enum PaletteBackStyle { }

    public enum PaletteBorderStyle { }

    public enum PaletteRelativeAlign { Near, Center, Far }

    public enum LabelStyle { BoldControl, TitleControl, TitlePanel }

    /// <summary>Values.Text and Values.Heading are the control's Text; Values.Image is its image.</summary>
    public class ContentValues
    {
        private readonly Control owner;

        internal ContentValues(Control owner) { this.owner = owner; }

        public string Text { get { return owner.Text; } set { owner.Text = value; } }

        public string Heading { get { return owner.Text; } set { owner.Text = value; } }

        public Image Image
        {
            get { return owner is Label ? ((Label)owner).Image : ((ButtonBase)owner).Image; }
            set { if (owner is Label) ((Label)owner).Image = value; else ((ButtonBase)owner).Image = value; }
        }
    }

    /// <summary>Color1 is the control's text colour.</summary>
    public class PaletteContentText
    {
        private readonly Control owner;

        internal PaletteContentText(Control owner) { this.owner = owner; }

        public Color Color1 { get { return owner.ForeColor; } set { owner.ForeColor = value; } }

        public PaletteRelativeAlign TextH { get; set; }

        public PaletteRelativeAlign TextV { get; set; }
    }

    public class PaletteContentImage
    {
        public PaletteRelativeAlign ImageH { get; set; }

        public PaletteRelativeAlign ImageV { get; set; }
    }

    public class PaletteContent
    {
        internal PaletteContent(Control owner) { ShortText = new PaletteContentText(owner); }

        public PaletteContentText ShortText { get; }

        public PaletteContentImage Image { get; } = new PaletteContentImage();
    }

    public class PaletteTriple
    {
        internal PaletteTriple(Control owner) { Content = new PaletteContent(owner); }

        public PaletteContent Content { get; }
    }

    public class KryptonForm : Form
    {
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonPanel : Panel, ISupportInitialize
    {
        public PaletteMode PaletteMode { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    /// <summary>A bordered group whose Panel holds the child controls.</summary>
    public class KryptonGroup : KryptonPanel
    {
        public KryptonGroup()
        {
            BorderStyle = BorderStyle.FixedSingle;
            Panel = new KryptonPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
        }

        public KryptonPanel Panel { get; }

        public PaletteBackStyle GroupBackStyle { get; set; }

        public PaletteBorderStyle GroupBorderStyle { get; set; }
    }

    /// <summary>A group box with a heading (Values.Heading) whose Panel holds the child controls.</summary>
    public class KryptonGroupBox : GroupBox, ISupportInitialize
    {
        public KryptonGroupBox()
        {
            Values = new ContentValues(this);
            Panel = new KryptonPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
        }

        public KryptonPanel Panel { get; }

        public ContentValues Values { get; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class KryptonButton : Button
    {
        public KryptonButton()
        {
            Values = new ContentValues(this);
            StateCommon = new PaletteTriple(this);
            TextImageRelation = TextImageRelation.ImageAboveText;
        }

        public ContentValues Values { get; }

        public PaletteTriple StateCommon { get; }

        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonLabel : Label
    {
        public KryptonLabel()
        {
            Values = new ContentValues(this);
            StateCommon = new PaletteContent(this);
            AutoSize = true;
            ImageAlign = ContentAlignment.MiddleLeft;
        }

        public ContentValues Values { get; }

        public PaletteContent StateCommon { get; }

        public LabelStyle LabelStyle { get; set; }

        public PaletteMode PaletteMode { get; set; }
    }

    /// <summary>The text box is its own inner TextBox, so its events reach the handlers.</summary>
    public class KryptonTextBox : TextBox
    {
        public TextBox TextBox { get { return this; } }

        public PaletteMode PaletteMode { get; set; }
    }

    /// <summary>The combo box is its own inner ComboBox, so Items, Sorted and its events work as they are.</summary>
    public class KryptonComboBox : ComboBox, ISupportInitialize
    {
        public ComboBox ComboBox { get { return this; } }

        public PaletteMode PaletteMode { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class KryptonCheckBox : CheckBox
    {
        public KryptonCheckBox() { Values = new ContentValues(this); }

        public ContentValues Values { get; }

        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonRadioButton : RadioButton
    {
        public KryptonRadioButton() { Values = new ContentValues(this); }

        public ContentValues Values { get; }

        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonNumericUpDown : NumericUpDown
    {
        public PaletteMode PaletteMode { get; set; }
    }
}
