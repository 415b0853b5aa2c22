/*
 * Base dialog window: a fixed-border form centered on screen, filled by a protected ContentPanel
 * for subclasses, and recolored after layout setup with ProductInfo's background and foreground
 * colors.
 */
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

public class DialogBase : Form
{
	#region Components
	private System.ComponentModel.IContainer components = null;
	#endregion

	#region UI
	protected Panel ContentPanel;
	#endregion

	public DialogBase()
	{
		InitializeComponent();
		this.BackColor = ProductInfo.BackgroundColor;
		this.ForeColor = ProductInfo.ForeColor;
	}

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
		System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DialogBase));
		this.ContentPanel = new System.Windows.Forms.Panel();
		this.SuspendLayout();
		// 
		// ContentPanel
		// 
		this.ContentPanel.BackColor = System.Drawing.Color.Transparent;
		this.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill;
		this.ContentPanel.Location = new System.Drawing.Point(0, 0);
		this.ContentPanel.Name = StringDecoder.DecodeString("", 3);
		this.ContentPanel.Size = new System.Drawing.Size(518, 205);
		this.ContentPanel.TabIndex = 7;
		// 
		// DialogBase
		// 
		this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
		this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
		this.ClientSize = new System.Drawing.Size(518, 205);
		this.Controls.Add(this.ContentPanel);
		this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
		this.Icon = ((System.Drawing.Icon)(resources.GetObject(StringDecoder.DecodeString("", 5))));
		this.Name = StringDecoder.DecodeString("", 5);
		this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
		this.Text = StringDecoder.DecodeString("", 0);
		this.ResumeLayout(false);
	}
}
