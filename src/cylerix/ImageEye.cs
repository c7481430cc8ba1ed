/*
 * A user control that shows one of six eye bitmaps in a 90x90 picture box and moves to the next
 * image on each mouse press, wrapping from the last back to the first. The ImageEyeColor value is
 * also the index into images, so the enum order must match the array order. Setting EyeColor swaps
 * the picture and raises EyeColorChanged, and the designer edits that property through
 * ImageEyeEditor.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace cylerix
{
    public class ImageEye:UserControl
    {
        public enum ImageEyeColor { Cillian, Data, Sauron, Spidey, Terminator, Wolverine };
        private PictureBox pictureBox1;

        private System.ComponentModel.IContainer components = null;

        public ImageEye()
        {
            InitializeComponent();
            this.pictureBox1.Image = this.images[(int)this.innerColor];
        }
        /// <summary>
        /// The index is cast without a check, so any value outside 0 to 5 makes the image lookup
        /// below throw.
        /// </summary>
        public ImageEye(int index)
        {
            InitializeComponent();
            this.innerColor = (ImageEyeColor)index;
            this.pictureBox1.Image = this.images[(int)this.innerColor];
        }
        #region Component Designer generated code

        public event EyeColorChangeDelegate EyeColorChanged;
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // pictureBox1
            // 
            this.pictureBox1.InitialImage = null;
            this.pictureBox1.Location = new System.Drawing.Point(3, 3);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(90, 90);
            this.pictureBox1.TabIndex = 0;
            this.pictureBox1.TabStop = false;
            this.pictureBox1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pictureBox1_MouseDown);
            // 
            // ImageEye
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.pictureBox1);
            this.Name = "ImageEye";
            this.Size = new System.Drawing.Size(96, 96);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

        /// <summary>
        /// Field initializers run before the constructor bodies, so this array is filled before
        /// either constructor indexes it.
        /// </summary>
        private Image[] images = new Image[] { Eyes.cillian, 
            Eyes.data, Eyes.sauron,
            Eyes.spidey, Eyes.terminator,
            Eyes.wolverine};
        private ImageEyeColor innerColor = ImageEyeColor.Cillian;

        [Editor(typeof(ImageEyeEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [Browsable(true), Category("Person")]
        public ImageEyeColor EyeColor
        {
            get { return innerColor; }
            set { innerColor = value; this.pictureBox1.Image = images[(int)innerColor];
            // Subscribers receive null instead of an EventArgs instance.
            if(EyeColorChanged != null) EyeColorChanged(this, null);
            }
        }
        private void NextImage()
        {
            // For example, Wolverine is 5, which equals images.Length - 1, so the next image is
            // Cillian.
            if (innerColor == (ImageEyeColor)(images.Length - 1)) innerColor = ImageEyeColor.Cillian;
            else innerColor = innerColor + 1;

            EyeColor = innerColor;
        }
        private void pictureBox1_MouseDown(object sender, MouseEventArgs e)
        {
            NextImage();
        }
    }
}
