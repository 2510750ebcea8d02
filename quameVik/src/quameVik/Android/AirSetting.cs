/*
 * Holds the application's settings as static state on one partial class: service addresses,
 * feature switches, minimum version numbers, folders, notification and window preferences, and
 * values kept per user or per device. The static constructor runs PrepareSettings, creates
 * mIniValues, sets mEncryptKey and assigns field defaults. It then decodes a UTF-8 XML blob and
 * copies each child of its root into mIniValues by element name, and for the AirDroid run type it
 * gives UniqueID a GUID string when that is empty. The accessors shown return fixed values and
 * their setters store nothing, so only the constructor changes state. The object-typed internal
 * helpers at the end carry the constructor's XML steps.
 */
namespace quameVik.Android
{
	using agtvLX92maXCoreHPXH;
	using Microsoft.Win32;
	using System;
	using System.Collections;
	using System.Collections.Generic;
	using System.Drawing;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using System.Security.Cryptography;
	using System.Text;
	using System.Timers;
	using System.Windows.Forms;
	using System.Xml;

	public partial class AirSetting
	{
		/// <summary>
		/// Maps each element name under the settings root to that element's text. It is built with
		/// the default string comparer, so lookups are ordinal and case-sensitive: "Port" and
		/// "port" are separate keys.
		/// </summary>
		private static Dictionary<string, string> mIniValues;
		/// <summary>
		/// Public and writable, so any class can replace the key after the static constructor sets
		/// it; readers always see whatever was written last. On the early-return path it stays
		/// null.
		/// </summary>
		public static string mEncryptKey;
		/// <summary>
		/// Typed for handlers that take SettingsChangedEventArgs. As a static reference field it
		/// starts null, and no statement in the static constructor assigns it.
		/// </summary>
		private static EventHandler<SettingsChangedEventArgs> mSettingsChanged;
		/// <summary>
		/// The static constructor sets mFlag1 to mFlag3 to false, which is also the CLR default, so
		/// these three read the same whether or not the constructor returns early.
		/// </summary>
		private static bool mFlag1;
		private static bool mFlag2;
		private static bool mFlag3;
		/// <summary>
		/// The constructor sets these to string.Empty, but they stay null if it returns early, so a
		/// reader should test with string.IsNullOrEmpty rather than compare against "".
		/// </summary>
		private static string mText1;
		private static string mText2;
		/// <summary>
		/// On the early-return path this stays 0 instead of 2, so a splash timer built from it
		/// would get a zero duration.
		/// </summary>
		public static int SplashTimeInSecs;
		/// <summary>
		/// After full initialisation these read 20 and 7; on the early-return path both stay 0.
		/// </summary>
		public static int ShortFileNameTotalLength;
		public static int ShortFileNameExtendLength;
		/// <summary>
		/// mText3 to mText7 start as string.Empty. mText8 to mText19 take the values pNkj9SDdfRC
		/// returns for the integer arguments listed in the constructor.
		/// </summary>
		private static string mText3;
		private static string mText4;
		private static string mText5;
		private static string mText6;
		private static string mText7;
		private static string mText8;
		private static string mText9;
		private static string mText10;
		private static string mText11;
		private static string mText12;
		private static string mText13;
		private static string mText14;
		private static string mText15;
		private static string mText16;
		private static string mText17;
		private static string mText18;
		private static string mText19;
		/// <summary>
		/// Public and writable; set from pNkj9SDdfRC(410000) in the constructor, and null if the
		/// constructor returns early.
		/// </summary>
		public static string LatestAirDroidPhoneVersion;
		/// <summary>
		/// mText20 to mText23 are assigned the literal "" and mText24 string.Empty; both denote the
		/// same zero-length string.
		/// </summary>
		private static string mText20;
		private static string mText21;
		private static string mText22;
		private static string mText23;
		private static string mText24;
		/// <summary>
		/// Full initialisation sets mNumber1 and mNumber2 to int.MinValue (-2,147,483,648), but the
		/// early-return path leaves them at 0. A test against int.MinValue to detect "never
		/// assigned" therefore works only after the constructor has run to the end.
		/// </summary>
		private static int mNumber1;
		private static int mNumber2;
		/// <summary>
		/// The static constructor never assigns mText25, so it stays null on every path.
		/// </summary>
		private static string mText25;
		/// <summary>
		/// mFlag4 and mFlag5 are false on both constructor paths.
		/// </summary>
		private static bool mFlag4;
		private static bool mFlag5;
		/// <summary>
		/// The static constructor never assigns mLong1, so it stays 0.
		/// </summary>
		private static long mLong1;
		/// <summary>
		/// mNumber3 to mNumber6 receive the products the constructor computes from Power and
		/// Math.Pow; the worked values are next to those assignments.
		/// </summary>
		private static int mNumber3;
		private static int mNumber4;
		private static int mNumber5;
		private static int mNumber6;
		/// <summary>
		/// mFlag6 starts false. mFlag7 starts true after full initialisation but is false on the
		/// early-return path.
		/// </summary>
		private static bool mFlag6;
		private static bool mFlag7;
		/// <summary>
		/// mLong2 gets no assignment in the constructor and stays 0. mLong3 is set to 5 on the full
		/// path and stays 0 on the early-return path.
		/// </summary>
		private static long mLong2;
		private static long mLong3;
		/// <summary>
		/// Of mFlag8 to mFlag14, the constructor sets mFlag10, mFlag12, mFlag13 and mFlag14 to
		/// true. Those four are therefore true after full initialisation and false on the
		/// early-return path; the other three are false on both.
		/// </summary>
		private static bool mFlag8;
		private static bool mFlag9;
		private static bool mFlag10;
		private static bool mFlag11;
		private static bool mFlag12;
		private static bool mFlag13;
		private static bool mFlag14;
		/// <summary>
		/// string.Empty after full initialisation, null otherwise.
		/// </summary>
		private static string mText26;
		/// <summary>
		/// mFlag15 to mFlag18 are false on both constructor paths.
		/// </summary>
		private static bool mFlag15;
		private static bool mFlag16;
		private static bool mFlag17;
		private static bool mFlag18;
		/// <summary>
		/// string.Empty after full initialisation, null otherwise.
		/// </summary>
		private static string mText27;
		private static bool mFlag19;
		/// <summary>
		/// Set to 0 by the constructor, which equals its CLR default, so the value is 0 on both
		/// paths.
		/// </summary>
		private static int mNumber7;
		/// <summary>
		/// Public and writable; it starts false on both constructor paths.
		/// </summary>
		public static bool NeedUpdateAppIcon;
		/// <summary>
		/// The static constructor never assigns mText28, so it stays null on every path.
		/// </summary>
		private static string mText28;
		private static bool mFlag20;
		private static bool mFlag21;
		private static bool mFlag22;
		/// <summary>
		/// Starts at 128 after full initialisation and at 0 on the early-return path.
		/// </summary>
		private static int mNumber8;
		/// <summary>
		/// These two are public, so other classes can overwrite the constructor's defaults at any
		/// time. EnableDataHeartbeat starts true on the full path but false if the constructor
		/// returns early.
		/// </summary>
		public static bool DisableRepeatedAirMirrorFailedStat;
		public static bool EnableDataHeartbeat;
		/// <summary>
		/// Starts at 5 after full initialisation and at 0 otherwise.
		/// </summary>
		private static int mNumber9;
		/// <summary>
		/// string.Empty after full initialisation, null otherwise.
		/// </summary>
		private static string mText29;
		/// <summary>
		/// The accessor bodies shown here do not store the handler in mSettingsChanged.
		/// </summary>
		public static event EventHandler<SettingsChangedEventArgs> SettingsChanged
		{
			// On a static event, Synchronized locks on the type object, so add and remove calls
			// are serialised against every other Synchronized static member of this class.
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
			add
			{
			}
			// The remove accessor takes the same type-object lock as add, so an add and a remove
			// on different threads never overlap.
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
			remove
			{
			}
		}

		/// <summary>
		/// 调试标记
		/// </summary>
		public static bool IsDebugMode
		{
			// This getter returns a constant, so any branch in this class that tests IsDebugMode
			// always takes its true side.
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
		}

		/// <summary>
		/// Takes no input and returns true on every call.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool IsPushDebugMode()
		{
			return true;
		}

		/// <summary>
		/// The getter returns null, so a caller that builds a file path or registry path from this
		/// must handle null.
		/// </summary>
		public static string AirContextMenuPath
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		/// <summary>
		/// The runtime runs this constructor once per application domain, before the first static
		/// member access or the first instance. An exception thrown outside the try block below,
		/// for example from PrepareSettings or pNkj9SDdfRC, surfaces as
		/// TypeInitializationException, and every later use of the type in that domain throws the
		/// same exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		static AirSetting()
		{
			// This call runs before anything else in the static constructor. When the check on the
			// next line returns true, the constructor exits early, so every static field keeps its
			// CLR default (null, false or 0), including mIniValues.
			C62MMd9YAAPCDnJbx4l.TRfj9BvHjxT();
			// On this early-return path no defaults are applied and no XML is read. Any caller
			// that reads mIniValues afterwards must cope with it being null.
			if (C62MMd9YAAPCDnJbx4l.G1Aj9diXVvc(5856))
			{
				return;
			}
			// PrepareSettings runs before the dictionary is created, so it must not touch
			// mIniValues.
			PrepareSettings();
			// The table starts empty on each type initialisation. The parse loop below writes
			// entries through the indexer, so an element name that appears twice keeps the text of
			// its last occurrence.
			mIniValues = new Dictionary<string, string>();
			// The key is set before the defaults and before the XML load, so it is available even
			// when the load below fails.
			mEncryptKey = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409324);

			// Assigning false here has the same effect as leaving these fields alone, since false
			// is already the default for a static bool.
			mFlag1 = false;
			mFlag2 = false;
			mFlag3 = false;
			// Unlike the bools above, these strings change state here, from null to a zero-length
			// string. string.IsNullOrEmpty treats both states alike, but a plain null check does
			// not.
			mText1 = string.Empty;
			mText2 = string.Empty;
			// The splash time is in seconds, as the field name states. The value 2 stays in place
			// unless other code changes it.
			SplashTimeInSecs = 2;
			// The total length (20) and the extension part (7) are set together; keep the
			// extension value below the total.
			ShortFileNameTotalLength = 20;
			ShortFileNameExtendLength = 7;
			mText3 = string.Empty;
			mText4 = string.Empty;
			mText5 = string.Empty;
			mText6 = string.Empty;
			mText7 = string.Empty;
			// Each call passes a different integer. The results go straight into the fields with
			// no null or empty check, so whatever pNkj9SDdfRC returns is stored as is.
			mText8 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409344);
			mText9 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409374);
			mText10 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409428);
			mText11 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409478);
			mText12 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409528);
			mText13 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409584);
			mText14 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409636);
			mText15 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409706);
			mText16 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409750);
			mText17 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409796);
			mText18 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409848);
			mText19 = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(409954);
			// The same helper supplies this public field, so its value is visible to other classes
			// as soon as type initialisation passes this line.
			LatestAirDroidPhoneVersion = C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(410000);
			// "" and string.Empty compare equal, so these four fields behave exactly like mText24.
			mText20 = "";
			mText21 = "";
			mText22 = "";
			mText23 = "";
			mText24 = string.Empty;
			// These two start at int.MinValue rather than 0, so a stored 0 can be told apart from
			// "never assigned".
			mNumber1 = int.MinValue;
			mNumber2 = int.MinValue;
			mFlag4 = false;
			mFlag5 = false;
			// The power result is cast to int before the multiply. If Power yields 2^20 =
			// 1,048,576, this gives 4 * 1,048,576 = 4,194,304.
			mNumber3 = 4 * ((int)Power(2.0, 20.0));
			// This line calls Math.Pow directly instead of Power: 5 * 1,048,576 = 5,242,880.
			mNumber4 = 5 * ((int)Math.Pow(2.0, 20.0));
			// mNumber5 is set to 0, its CLR default, so its value does not depend on whether this
			// line runs.
			mNumber5 = 0;
			// If Power yields 2^20, this gives 300 * 1,048,576 = 314,572,800, which still fits in
			// int (maximum 2,147,483,647). A factor above 2047 would overflow.
			mNumber6 = 300 * ((int)Power(2.0, 20.0));
			// mFlag6 stays false on both paths. mFlag7 on the next line is the first field in this
			// run set to true.
			mFlag6 = false;
			mFlag7 = true;
			// This is a long literal, so the value is already 64-bit with no later widening.
			mLong3 = 5L;
			mFlag8 = false;
			mFlag9 = false;
			// Of mFlag8 to mFlag14, only mFlag10, mFlag12, mFlag13 and mFlag14 are set true here.
			mFlag10 = true;
			mFlag11 = false;
			mFlag12 = true;
			mFlag13 = true;
			mFlag14 = true;
			// Like the other text defaults in this block, mText26 becomes a zero-length string
			// rather than staying null.
			mText26 = string.Empty;
			mFlag15 = false;
			mFlag16 = false;
			mFlag17 = false;
			mFlag18 = false;
			mText27 = string.Empty;
			mFlag19 = false;
			mNumber7 = 0;
			// NeedUpdateAppIcon is public, so this false default can be overwritten by other
			// classes.
			NeedUpdateAppIcon = false;
			mFlag20 = false;
			mFlag21 = false;
			mFlag22 = false;
			// 0x80 is 128.
			mNumber8 = 0x80;
			// These two public fields are the last public defaults set before the XML load.
			DisableRepeatedAirMirrorFailedStat = false;
			EnableDataHeartbeat = true;
			// mNumber9 becomes 5; it is the last numeric default before the XML load.
			mNumber9 = 5;
			mText29 = string.Empty;

			// Every failure from here to the end of the constructor is swallowed. If the data
			// cannot be read or parsed, the defaults above remain and the UniqueID step is
			// skipped.
			try
			{
				// Casting a null object reference to byte[] does not throw, so a null result here
				// passes through and fails only at the GetString call. GetSettingData as shown
				// returns null.
				byte[] dataNetIniFile = (byte[])GetSettingData();
				// The IsDebugMode getter shown here always returns true, so the debug data always
				// replaces the regular data on this path.
				if (IsDebugMode)
				{
					// GetDebugSettingData as shown also returns null. With IsDebugMode true, the
					// array is null at this point, GetString throws, and the parse loop and the
					// UniqueID step are skipped.
					dataNetIniFile = (byte[])GetDebugSettingData();
				}
				// A null byte array makes GetString throw ArgumentNullException, which the outer
				// catch absorbs.
				string xml = Encoding.UTF8.GetString(dataNetIniFile);
				// A fresh document is created on each type initialisation. Nothing keeps it after
				// the constructor ends; only mIniValues holds the parsed values.
				XmlDocument doc = new XmlDocument();
				// With no resolver, external DTDs and entities are not fetched while the text
				// loads.
				doc.XmlResolver = null;
				// The document and the text are passed as object and the call returns nothing. A
				// parse error can therefore reach this constructor only as an exception, which the
				// outer catch absorbs.
				LoadXmlText(doc, xml);
				// The returned object is discarded.
				RunAfterLoad();
				// Only the document's first child is walked. If the text begins with an XML
				// declaration, that declaration is child 0 and no setting is read, so the root
				// element must come first.
				XmlNode node = (XmlNode)GetNodeAt(GetChildNodes(doc), 0);
				// The cast to IEnumerator succeeds even for null. In the finally block the as-cast
				// of null also yields null, so Dispose is then not called.
				IEnumerator enumerator = (IEnumerator)GetNodeEnumerator(GetChildNodes(node));
				try
				{
					// Each child of the root becomes one entry: the element name is the key and
					// its text is the value.
					while (MoveNextNode(enumerator))
					{
						// Current is typed object in the non-generic IEnumerator, so the cast to
						// XmlNode throws InvalidCastException for any other type. That cast sits
						// outside the inner try, so such a failure ends the whole load through the
						// outer catch instead of skipping one node.
						XmlNode node2 = (XmlNode)enumerator.Current;
						// A failure on one node skips only that node; the remaining nodes are
						// still read.
						try
						{
							// A null key makes the dictionary indexer throw ArgumentNullException.
							// The inner catch absorbs it and only that node is skipped.
							string key = (string)GetNodeName(node2);
							// A null text is stored as a null value; Dictionary accepts null
							// values and refuses only null keys.
							mIniValues[key] = (string)GetNodeText(node2);
						}
						catch (Exception)
						{
						}
					}
				}
				finally
				{
					// This is the same disposal that foreach would perform. It runs even when the
					// loop exits through an exception.
					IDisposable disposable = enumerator as IDisposable;
					if (disposable != null)
					{
						disposable.Dispose();
					}
				}
				// The identifier is generated only when the run type is AirDroid. Other run types
				// leave UniqueID as it was.
				if (quameVik.CoreFoundation.Folder.AppType == quameVik.CoreFoundation.RunType.AirDroid)
				{
					// A new GUID is created only when none is stored yet, so an existing value is
					// never replaced here.
					if (string.IsNullOrEmpty(UniqueID))
					{
						Guid item = Guid.NewGuid();
						// The format string comes from pNkj9SDdfRC(8764). Guid.ToString throws
						// FormatException for a format it does not recognise; that exception
						// reaches the outer catch, which then also skips ApplyStartValue.
						UniqueID = item.ToString(C62MMd9YAAPCDnJbx4l.pNkj9SDdfRC(8764));
					}
					// This runs only on the AirDroid branch and only after the XML has loaded
					// without an exception.
					ApplyStartValue(50);
				}
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// GetInternalText1 to GetInternalText5 take no input and each return null.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string GetInternalText1()
		{
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string GetInternalText2()
		{
			return null;
		}

		public static bool IsBeta
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every call.
				return true;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string GetInternalText3()
		{
			return null;
		}

		public static bool EnableNeabour
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every call, with no dependence on the fields above.
				return true;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string GetInternalText4()
		{
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string GetInternalText5()
		{
			return null;
		}

		public static bool IsUseIniSetting
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true even when mIniValues is empty or null after the constructor, so
				// this value says nothing about whether any INI entry was actually read.
				return true;
			}
		}

		public static string UrlPushLB
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// This and every other Url property in this class return null. String
				// concatenation treats null as empty, so an expression such as UrlPushLB + "/x"
				// yields just "/x" instead of throwing.
				return null;
			}
		}

		public static string UrlPostLB
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrDataLB
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlBitDataLB
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlLogin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null, so passing it to new Uri throws ArgumentNullException.
				return null;
			}
		}

		public static string UrlUpdatePC
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetUserInfo
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetUploadAuth
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetAvatarUploadAuth
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetFeedbackUploadAuth
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUpdateAvatar
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSendByEmail
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlResetPassword
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlLoginLog
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlThirdPartyLogin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetRegUser
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetThirdPartyRegUser
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCaptcha
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlForgetPassword
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGooglePlay
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCalllog
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPhonePhote
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDeleteCalllog
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlControlScreenshot
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlHasRoot
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDeblockingScreen
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCheckVncServe
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetVncWanUrl
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAppMsgStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetBetaRelation
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSystemNotify
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSystemNotifyResp
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		/// <summary>
		/// Returns null. Passing it to an API that requires a non-null string, such as
		/// Encoding.UTF8.GetBytes, throws ArgumentNullException.
		/// </summary>
		public static string Salt
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static bool UseTCP
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every call.
				return true;
			}
		}

		/// <summary>
		/// strRet is an out parameter, so every return path must assign it. Here it is set to null
		/// and the method returns null, whatever acctID, err or intSocketCloseCount hold.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetUrlPush(string acctID, out string strRet, AirServerRequestErrorArgs err, int intSocketCloseCount)
		{
			strRet = null;
			return null;
		}

		public static string UrlPush
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			// The setter stores nothing, so a read after a write still returns null.
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string UrlPushBack
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		/// <summary>
		/// Takes no input and assigns no field, so UrlPush and UrlPostBase read the same before and
		/// after the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void ClearPushAndPostUrl()
		{
		}

		public static string UrlPostBase
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		/// <summary>
		/// Follows the same pattern as GetUrlPush: strRet and the return value are both null for
		/// any account id and error argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string UrlPost(string acctID, out string strRet, AirServerRequestErrorArgs err)
		{
			strRet = null;
			return null;
		}

		/// <summary>
		/// Returns null for any acctID, including null.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string UrlPostNoPrivate(string acctID)
		{
			return null;
		}

		/// <summary>
		/// Assigns its out parameter null and returns nothing; defaultPost and err are not read.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		private static void RequestPostUrl(string defaultPost, out string strRet, AirServerRequestErrorArgs err)
		{
			strRet = null;
		}

		/// <summary>
		/// Sets strRet to null and returns null for any input.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetSession(string acctID, out string strRet, AirServerRequestErrorArgs err)
		{
			strRet = null;
			return null;
		}

		/// <summary>
		/// Returns null for any strUrlInServer.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetZhushouPushUrl(string strUrlInServer)
		{
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string UrlPushFeedback()
		{
			return null;
		}

		public static string UrlSaveChannel
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPushToDevice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAppIcon
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUnbindPC
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPCStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlLinkDeviceStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlOffLineMsg
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUploadStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDownloadStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetToken
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAutoLoginWeb
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlOpenUrl
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUpdateDevice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlEula
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPrivacyPolicy
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlOfficialWebsite
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlQiniu
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCloudDownload
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCloudResponse
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlCheckForUpdate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAutoLogin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGoPremium
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetDataFlow
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlManageAccount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetQuota
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPushStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlStartUpStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSendPubKeyStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSendPubKey
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlFeedback
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSourcenext
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetWebSiteUrl
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSNS
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlClientLoginStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlFileManagementDownload
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlFileManagementUpload
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlScreenShot
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetFavourite
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUpdateFavourite
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		/// <summary>
		/// Returns null for every partner id and token.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string UrlH5Game(string strPartnerID, string strToken)
		{
			return null;
		}

		public static string UrlHelp
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		/// <summary>
		/// Returns null for every language and request string.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string UrlHomePage(string strLang, string strReq)
		{
			return null;
		}

		public static string UrlPrivilege
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPostActionData
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlErrorCollection
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPhoneOpStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetPCConfig
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetUrlVerifyAccount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetFindDevice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlFriend
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPushCollect
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPCLog
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAndroidGooglePlay
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAndroidDownload
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAndroidGooglePlayBeta
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAndroidDownloadBeta
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPCDownloadBeta
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlBindingDeviceGuidance
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3MultplePartInit
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3MultplePartComplete
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3Authorization
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3Abort
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3FeedbackMultplePartComplete
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3FeedbackAuthorization
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlS3FeedbackAbort
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string BindFeedback
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPCFeedback
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDiscussionForum
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDiscussionQQ
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlStartBonjourGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlFriendRemark
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlChangeNickname
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlGetAvatar
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlSaveAirDroidTeamMsg
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUpgradeWebPackage
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlShareToFacebook
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlShareToGoogle
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlShareToTwitter
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDownloadDriverByFileName
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDownloadVendor
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlDownloadDriverByManu
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAirCloudStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlAirIMEStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlRefreshJwtToken
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string URLConfig
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlConnectFailureGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlPermissionGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static bool EnableSessionToken
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every call.
				return true;
			}
		}

		public static int MaxCloudFileSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// MaxCloudFileSize, MaxFreeFileSize and MaxCloudSaveDayCount return 0. Integer
				// division by one of them throws DivideByZeroException, and a size check such as
				// length > MaxCloudFileSize is true for every positive length.
				return 0;
			}
		}

		public static int MaxFreeFileSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int MaxCloudSaveDayCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static string AppType
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// An unqualified AppType inside this class resolves to this string property; the
				// static constructor uses the qualified Folder.AppType to get the run-type value
				// instead.
				return null;
			}
		}

		public static bool DisconnectNoHint
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			// The setter stores nothing, so DisconnectNoHint reads true after any write.
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int SupportAirIMEMinAirDroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// These minimum-version getters return 0, so a test such as version >=
				// SupportAirIMEMinAirDroid is true for every non-negative version.
				return 0;
			}
		}

		public static int SupportAirCloudMinAirDroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int SupportClipMD5MinAirdroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int SupportResumeDownloadMinSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int AirMirrorCloseType
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			// The setter discards its value; AirMirrorCloseType always reads 0.
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int SupportTaskListMinAirDroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static bool ChannelTestLoginResult
		{
			// The property has only a set accessor, so reading it is a compile-time error.
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int VNCNewConnectMinVersions
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int VNCWebSocketMinVersions
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int SMSSearchOvertimeCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int VNCNoAskSupportAirMirror
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int VNCNewControlAirDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static int AirDroidNewEncryVersionNumber
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0; with version 123, 123 >= AirDroidNewEncryVersionNumber is true, and
				// so is the same test for any non-negative number.
				return 0;
			}
		}

		public static int AirDroidV4VersionNumber
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static string VNCMinAndroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null. string.Compare orders null before any non-null string, so
				// comparing a real version string against this value gives a positive result.
				return null;
			}
		}

		public static string AndroidKitKat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static int EnableFileOverwriteAirDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0, like the other version thresholds here.
				return 0;
			}
		}

		public static int EnableRotationAirDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static string VNCMinWebSocketAndroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string VNCMaxAndroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static int EnableEditBlackListonDevice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Both blacklist thresholds return 0.
				return 0;
			}
		}

		public static int EnableEditBlackListonDevice4X
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
		}

		public static bool Tastrict50
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			// The setter stores nothing; Tastrict50 always reads true.
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string UpdateAirDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// These version strings return null, so calling an instance method on them throws
				// NullReferenceException.
				return null;
			}
		}

		public static string ClearUnreadSMSAnDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string ClearNotifyAnDroidVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string EnableNotificationAndroidSDKVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static long GetLatestPushMid(string strUserID)
		{
			// Returns 0 for every user id. SetLatestPushMid stores nothing, so a set followed by a
			// get for the same user still returns 0.
			return 0L;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetLatestPushMid(string strUserID, long value)
		{
		}

		public static bool IsFirstRunAirDroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read; the setter discards its value.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetLatestContactUpdatedTime(string strDeviceID, long lngUpdateTime)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static long GetLatestContactUpdatedTime(string strDeviceID)
		{
			// Returns 0 for every device id, whatever SetLatestContactUpdatedTime was given.
			return 0L;
		}

		/// <summary>
		/// Takes no input and changes no field.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void RefreshStartAirDroid()
		{
		}

		public static bool StartAirdroid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, and writes have no effect.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string ReceiveFileFolder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null. Path.Combine throws ArgumentNullException when one of its
				// arguments is null, so a caller combining this folder with a file name must check
				// first.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string TranscribeFolder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string ScreenShotFolder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// ScreenShotFolder and BackupFolder also return null and keep no written value.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string BackupFolder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		/// <summary>
		/// 获取云同步下载地址
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetAirCloudBackupPath(AirDevice dev)
		{
			// Returns null for any device, including a null dev.
			return null;
		}

		/// <summary>
		/// 设置云同步下载地址
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetAirCloudBackupPath(AirDevice dev, string strPath)
		{
		}

		public static string Language
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null, and writes are discarded.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string HeartBeatKey
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null, and there is no setter.
				return null;
			}
		}

		public static bool IsSilentMode
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read; the setter discards its value. The notification
				// switches below work the same way.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsFullScreenSilentMode
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ClickNotifyOpenVNC
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool NoShowSMSContent
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool AutoCloseSMSNotify
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsOpenNotifyVoice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsShowUnreadNotifyCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static FileSendFailureDisposeType FileSendFailureDispose
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// default of an enum is the value whose underlying number is 0, even when no named
				// member has that number.
				return default(FileSendFailureDisposeType);
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int SMSCloseTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// SMSCloseTime and CommonNotifyCloseTime both read 0 and discard writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int CommonNotifyCloseTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static SurnameNameOrderType SurnameNameSortOrder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Both name-order properties return the enum value with underlying number 0.
				return default(SurnameNameOrderType);
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static SurnameNameOrderType SurnameNameShowOrder
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return default(SurnameNameOrderType);
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static long CloudIndex
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and keeps no written value.
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string AutoToken
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// AutoToken, CacheAutoToken and Account all return null and discard writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string CacheAutoToken
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string Account
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsAutoLogin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, whatever was written.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsRememberDirectoryCannotGoCloud
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static AirCloudTranferSetting UserCloudSetting
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// If AirCloudTranferSetting is a class, default is null; if it is a struct, it is
				// an instance with all fields zeroed.
				return default(AirCloudTranferSetting);
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string PrivateKey
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// PrivateKey and PublicKey both return null and discard writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string PublicKey
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsEncryptionMode
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, whatever was written.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetTextUnreadCount(string strDeviceID, int intUnreadCount)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int GetTextUnreadCount(string strDeviceID)
		{
			// Returns 0 for every device id; SetTextUnreadCount stores nothing.
			return 0;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetFileUnreadCount(string strDeviceID, int intUnreadCount)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int GetFileUnreadCount(string strDeviceID)
		{
			// Returns 0 for every device id; SetFileUnreadCount stores nothing.
			return 0;
		}

		public static string UrlGetBlacklist
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static string UrlUpdateBlacklist
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static long StartUpTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// StartUpTime, LastStartUpTime, ExitTime and UseTime all return 0 and discard
				// writes.
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static long LastStartUpTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static long ExitTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static long UseTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetAvatarPath(string strUserID)
		{
			// Returns null for every user id; SetAvatarPath stores nothing.
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetAvatarPath(string strUserID, string strAvatarFileName)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static long GetLastAvatarUpdateTime(string strUserID)
		{
			// Returns 0 for every user id.
			return 0L;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetLastAvatarUpdateTime(string strUserID, long lngLastAvatarUpdateTime)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetRecentTransferInfo(string strUserID)
		{
			// Returns null for every user id; SaveRecentSessionInfo below takes an AirUser and
			// changes no field.
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetRecentTransferInfo(string strUserID, string strRecentTransferInfo)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SaveRecentSessionInfo(AirUser user)
		{
		}

		public static bool ForceUsingAWS
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// ForceUsingAWS and ForceUsingQiNiu both return true, so both read as set at the
				// same time.
				return true;
			}
		}

		public static bool ForceUsingQiNiu
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
		}

		public static int QiNiuBlockSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// QiNiuBlockSize, AwsBlockSize, AwsStartBlockSize and QiniuStartBlockSize all
				// return 0 and discard writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int AwsBlockSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int AwsStartBlockSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int QiniuStartBlockSize
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsIgnoreHeartbeat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, whatever was written.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool CanConnectToPush
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, whatever was written.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string WebPkgUrl
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static bool CanSearchNeabyDevice
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
		}

		public static long ServerTimeStamp
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and keeps no written value.
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static long BatchRetryCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 as a long and keeps no written value.
				return 0L;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableSite
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetStoreConfig(string strUserID)
		{
			// Returns null for every user id; SetStoreConfig stores nothing.
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetStoreConfig(string strUserID, string strStoreConfig)
		{
		}

		public static bool EnableSendPushStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// These statistics and feature switches all return true and discard writes.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableCollect
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableWebsocketCloseLinkStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableSendAirMirrorNotSupport
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool CanSendGAStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool CanCheckSpell
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableADBAirMirror
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string TokenSalt
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null and discards writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableSendFailPushStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnableSendSuccesPushStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool EnablePreSendSuccesPushStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool IsThirdPartyReg
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static string GetDeviceID(string strUserID)
		{
			// Returns null for every user id; SetDeviceID stores nothing.
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetDeviceID(string strUserID, string strDeviceID)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool GetHasSaveChannel(string strUserID)
		{
			// Returns true for every user id, including one never passed to SetHasSaveChannel.
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetHasSaveChannel(string strUserID)
		{
		}

		/// <summary>
		/// The static constructor reads this property and writes it only when it is null or empty,
		/// so the setter must accept a GUID string produced there.
		/// </summary>
		public static string UniqueID
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Because this getter returns null, the constructor's IsNullOrEmpty test is true
				// whenever it is reached, so a new GUID string is produced on each type
				// initialisation.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string MacAddress
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null and discards writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static Point FloatingButtonLoaction
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// default(Point) has X = 0 and Y = 0.
				return default(Point);
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int FloatingButtonView
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and discards writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool FloatingButtonAutoShow
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool FloatingButtonMarginConceal
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool FloatingButtonTopMast
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int FloatingButtonTransparency
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and discards writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static List<string> NoSupportDeviceNoHint
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null. A foreach over it, or a call such as Contains, throws
				// NullReferenceException.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static List<string> SystemFileNoHint
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static List<string> KitkatExtSDNoHint
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowOpenNotyGuidance
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// These guidance and tip switches all return true and discard writes.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowAllContact
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowSendEmailGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowEditNickname
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowNearbyTip
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShownNearbyTip
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool ShowFloatingGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool CanShowFileTransferAirMirrorGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool HasShowFileTransferAirMirrorGuide
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int NearbyDeviceCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and discards writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int SupportAndroidAirDroidMinVersion
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string AppIconUpdateDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// AppIconUpdateDate, OldRunAirDroidVersions, RunAirDroidVersions and PushPort
				// return null and discard writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string OldRunAirDroidVersions
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string RunAirDroidVersions
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static string PushPort
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool GetCanShowAirDroidTeamTip(string strUserID)
		{
			// Returns true for every user id.
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetCanShowAirDroidTeamTip(string strUserID)
		{
		}

		public static List<string> ClipboardNoSync
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null, so a caller must check before enumerating.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool GetEnableUniversalClipboard(string strUserID)
		{
			// Returns true for every user id; SetEnableUniversalClipboard stores nothing.
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetEnableUniversalClipboard(string strUserID, bool blnEnable)
		{
		}

		public static bool CanIgnoreInstallDriverFailed
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns true on every read, whatever was written.
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static bool CanSendPhoneInterfaceStat
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static List<string> HideAirCloudDevices
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null, so a caller must check before enumerating.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool GetShowAirCloudGuide(string strDeviceID)
		{
			// Returns true for every device id; SetShowAirCloudGuide stores nothing.
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetShowAirCloudGuide(string strDeviceID, bool blnEnable)
		{
		}

		public static bool CanShowAirCloud
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return true;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		public static int MaxEmailAttachmentCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and discards writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static View GetFileManagerViewMode()
		{
			// View here is the Windows Forms enum, and its default is View.LargeIcon, whose value
			// is 0.
			return default(View);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void SetFileManagerViewMode(View viewShowMode)
		{
		}

		public static string Airdroid_SKU
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Airdroid_SKU and PC_DEVICE_TYPE return null and have no setter.
				return null;
			}
		}

		public static string PC_DEVICE_TYPE
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return null;
			}
		}

		public static int PC_DEVICE_TYPE_NUM
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and has no setter.
				return 0;
			}
		}

		public static int ReconnectEnableBackupCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns 0 and discards writes.
				return 0;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}
		public static string GAID
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				// Returns null and discards writes.
				return null;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
			}
		}

		/// <summary>
		/// All state in this class is static, so an instance holds no data; creating one still runs
		/// the static constructor first if it has not run yet.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public AirSetting()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetSharedObject()
		{
			// Returns null on every call.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckObject(object value)
		{
			// CheckObject returns true for any value, including null.
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool GetFlagB()
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool GetFlagA()
		{
			return true;
		}
		/// <summary>
		/// Its body is empty, so this first step of the static constructor changes none of the
		/// fields that are set after it.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void PrepareSettings()
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static double Power(double x, double y)
		{
			// As shown, Power returns 0 for any input, so the constructor's mNumber3 and mNumber6
			// come out as 4 × 0 = 0 and 300 × 0 = 0, while mNumber4, which uses Math.Pow, is
			// 5,242,880.
			return 0;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetSettingData()
		{
			// Returns null, and the constructor casts this result to byte[].
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetDebugSettingData()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void LoadXmlText(object document, object xml)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object RunAfterLoad()
		{
			// Returns null, and the static constructor discards its result.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetChildNodes(object node)
		{
			// Returns null for any node.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetNodeAt(object nodes, int index)
		{
			// Returns null for any index; the constructor always passes 0.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetNodeEnumerator(object nodes)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetNodeName(object node)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetNodeText(object node)
		{
			return null;
		}
		/// <summary>
		/// The constructor's while loop continues for as long as this returns true and stops at the
		/// first false.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool MoveNextNode(object enumerator)
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void ApplyStartValue(int value)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static int ToNumber(object value)
		{
			// Returns 0 for any value, including null.
			return 0;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject1()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine1(object first, object second)
		{
			// Combine1 returns null whatever its arguments; the other Combine helpers below do the
			// same.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool GetFlagC()
		{
			// GetFlagC returns true on every call, as do GetFlagA, GetFlagB, GetFlagD and
			// GetFlagE.
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine2(object first, object second, object third)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckObject2(object value)
		{
			// CheckObject2 and CheckObject3 return true for any value.
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckObject3(object value)
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine3(object first, object second)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert1(object value)
		{
			// Convert1 returns null for any value, like the other Convert helpers here.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert2(object value)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject2()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine4(object first, object second, object third)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle1(object value)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static int GetNumber1()
		{
			// Returns 0 on every call.
			return 0;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject3()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object RequestUrl(object url, int timeoutSecond, bool blnAddStamp, object extra)
		{
			return null;
		}
		/// <summary>
		/// Returns true even when blnDefault is false.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool ReadFlag(object first, object second, object third, bool blnDefault)
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject4()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckValues(object first, object second, object third, object fourth)
		{
			// CheckValues returns true for any four arguments, and CheckValues2 and CheckValues3
			// do the same for two.
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine5(object first, object second)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool GetFlagD()
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void SetFlag(bool value)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool GetFlagE()
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject5()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine6(object first, object second, object third)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Combine7(object first, object second)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle2(object first, object second)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject6()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static Type GetTypeFromHandle(RuntimeTypeHandle handle)
		{
			// Returns null for any handle.
			return null;
		}
		/// <summary>
		/// Returns null. Casting that null object to an enum type unboxes it and throws
		/// NullReferenceException.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object ParseEnum(Type enumType, object value, bool ignoreCase)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckValues2(object first, object second)
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static SurnameNameOrderType GetDefaultNameOrder()
		{
			// Returns the SurnameNameOrderType value whose underlying number is 0.
			return default(SurnameNameOrderType);
		}
		/// <summary>
		/// Its body is empty, so no handler hears about the change for any sender or SettingsType.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void NotifySetting(object sender, SettingsType type)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle3(object first, object second)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject7()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Slice(object value, int start, int length)
		{
			// Returns null for any start and length.
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool CheckValues3(object first, object second)
		{
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle4()
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static long GetLongValue()
		{
			// Returns 0 on every call.
			return 0L;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void WriteLog(AirModelKey key, AirLogLevel level, object message)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert3(object value)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert4(object value)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object GetObject8()
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert5(object value)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool EqualsText(object first, object second, StringComparison comparison)
		{
			// Returns true for any two values and any StringComparison, including two different
			// strings.
			return true;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static object Convert6(object value)
		{
			return null;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle5(object first, object second)
		{}
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static Guid CreateGuid()
		{
			// The static constructor calls Guid.NewGuid directly and does not use this helper.
			return Guid.Empty;
		}
		/// <summary>
		/// Its body is empty, like Handle1 to Handle5.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static void Handle6(object value)
		{}
	}
}
