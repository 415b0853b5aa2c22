/*
 * Holds fixed product settings: identity strings, version, feature flags, UI colours, web
 * addresses and file locations. Several values are built at run time by passing encoded literals
 * through StringDecoder.DecodeString. The folder paths are properties recomputed on every read,
 * while the activation file and backup paths are static fields fixed once at type initialization.
 * Static fields initialize in textual order, which the derived fields rely on.
 */
using System;
using System.Drawing;

public class ProductInfo
{
	public static readonly DateTime BuildDate = new DateTime(2014, 5, 21, 12, 16, 4);
	/// <summary>
	/// Decodes on each read; if the text is not a valid GUID, TryParse leaves id as Guid.Empty
	/// instead of throwing.
	/// </summary>
	public static Guid ProductId { get { Guid id; Guid.TryParse(StringDecoder.DecodeString("", 8), out id); return id; } }
	public static readonly bool EnableTelemetry = false;
	public static readonly bool AllowOfflineActivation = true;
	public static readonly bool IsDemoMode = false;
	public static readonly bool EnumValidate = true;
	public static readonly bool UseFriendlyNames = false;
	public static readonly bool Enabled = false;

	public static readonly Color HeaderTextColor = System.Drawing.SystemColors.ControlText;
	public static readonly Color FooterTextColor = System.Drawing.SystemColors.ControlText;
	public static readonly Color AccentColor = System.Drawing.Color.FromArgb(62, 97, 200);
	public static readonly Color BackgroundColor = System.Drawing.Color.FromArgb(247, 248, 250);
	public static readonly Color ForeColor = System.Drawing.SystemColors.ControlText;
	/// <summary>
	/// Needs BackgroundColor initialized first; placed above it, this would get an empty Color.
	/// </summary>
	public static readonly Color PanelColor = ProductInfo.BackgroundColor;
	public static readonly Color BorderColor = System.Drawing.Color.Black;
	public static readonly Color ButtonFaceColor = System.Drawing.SystemColors.Control;
	public static readonly Color SelectionColor = System.Drawing.Color.LightSteelBlue;
	public static readonly Color LinkTextColor = System.Drawing.SystemColors.ControlText;
	public static readonly Color DisabledTextColor = System.Drawing.SystemColors.ControlText;

	public const string Version = "2.2.2";
	/// <summary>
	/// Int32.Parse throws FormatException if the text left after the removal is not a plain
	/// integer.
	/// </summary>
	public static int VersionNumber { get { return Int32.Parse(Version.Replace(StringDecoder.DecodeString("", 0), "")); } }
	public const int RevisionNumber = 15;
	public const string Edition = "Pro";
	public const string TargetSuite = "Office 2010 Silver";
	public const string CompanyName = "BrateNix";
	public const string CompanyUrl = "http://bratenix.example";
	public const string SupportEmail = "support@bratenix.example";
    public static string DataFolder
    {
		// An unset variable gives null, and the concatenation then yields only the decoded suffix.
		get { return Environment.GetEnvironmentVariable(StringDecoder.DecodeString("", 3)) + StringDecoder.DecodeString("", 1); }
    }

	public static readonly string ActivationFilePath = ProductInfo.DataFolder + StringDecoder.DecodeString("", 8);
	public const string ProductUrl = "http://bratenix.example/enhancemy8";
	public const string DownloadUrl = "http://bratenix.example/enhancemy8";
	/// <summary>
	/// Needs ActivationFilePath set earlier by textual initialization order.
	/// </summary>
	public static readonly string ActivationBackupPath = ProductInfo.ActivationFilePath + StringDecoder.DecodeString("", 7);
	public static string SecondaryDataFolder
	{
		get { return ProductInfo.DataFolder + StringDecoder.DecodeString("", 6); }
    }

	public const string FullProductName = "BrateNix EnhanceMy8 2.2.2 Pro";
	public const string ProductName = "EnhanceMy8";
	public static string ConfigFolder
	{
		get { return ProductInfo.DataFolder + StringDecoder.DecodeString("", 0); }
    }

	public const string ProductCode = "em8";
	public const string RegistrationFolderName = "reg";
	/// <summary>
	/// The string.Format arguments must come in order: product, username, order id, machine id,
	/// machine name.
	/// </summary>
	public const string ActivationUrlFormat = "http://activation.example/api/activate?product={0}&username={1}&orderid={2}&machineid={3}&machinename={4}";
}
