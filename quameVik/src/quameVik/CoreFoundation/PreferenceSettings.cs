/*
 * Loads a language-specific XML table of named URLs from an embedded resource into a static
 * dictionary once, then exposes each entry through a read-only static property that looks up one
 * fixed key. The static constructor picks the resource by Folder.LangName and copies the children
 * of the urlMaps root into the dictionary by element name and inner text. One entry is also filled
 * with the application version and the language. Failures while loading are swallowed, so an
 * unreadable resource leaves the dictionary empty and every property read then throws
 * KeyNotFoundException. UrlArgs separately splits a URL string at "?" into its root, the root's
 * parent path and the query text.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using System.Text;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// URL管理类,优先使用其静态方法去获取URL
    /// </summary>
    public class WebUrl
    {
        /// <summary>
        /// Maps XML element names to their text. It is filled only in the static constructor, so
        /// its contents reflect the language in effect when WebUrl is first used. Lookups use the
        /// default case-sensitive string comparer.
        /// </summary>
        static Dictionary<string, string> CURLS;

        /// <summary>
        /// Runs once, before the first property read. A later change to Folder.LangName does not
        /// reload the table.
        /// </summary>
        static WebUrl()
        {
#region 常用Url
            // Created before the try so that every getter finds a dictionary, possibly empty, even
            // when loading fails.
            CURLS = new Dictionary<string, string>();
            try
            {
                string mLang=Folder.LangName;
                // Lower-cases the name and restores upper case only for the Chinese region part.
                // "ZH-CN" becomes "zh-CN", while "en-US" becomes "en-us". The result is appended
                // to the resource name, for example "PreferenceSettingsFile-zh-CN".
                string mGetLanguage = mLang.ToLower().Replace("zh-cn", "zh-CN");
                string sWinPreferencesXml = "PreferenceSettingsFile-" + mGetLanguage;
                // If the lookup yields null, GetString below throws ArgumentNullException and the
                // outer catch leaves the table empty. An object of another type makes this cast
                // throw with the same result.
                byte[] byteArray = (byte[])CoreResourceCenter.ResourceCenter.ResourceManager.GetObject(sWinPreferencesXml);
                string sUTF8PreferenceSettingsWin = System.Text.Encoding.UTF8.GetString(byteArray);
                System.Xml.XmlDocument xml = new System.Xml.XmlDocument();
                xml.LoadXml(sUTF8PreferenceSettingsWin);
                // Computed once up front for the single entry that is formatted inside the loop.
                string phoAppVersion = quameVikCore.quameVikVersion.Info.ToString(4);
                // The XmlDocument indexer returns the first top-level child element named urlMaps,
                // or null. A null here makes ChildNodes throw, and the outer catch then leaves the
                // table empty.
                System.Xml.XmlNode xmlUrlMaps = xml["urlMaps"];
                // Every child node is visited, not only elements. A comment node, for instance, is
                // stored under the key "#comment".
                foreach (XmlNode xr in xmlUrlMaps.ChildNodes)
                {
                    // Guards each node on its own. A node that throws, such as one with a
                    // malformed format string, is skipped and the remaining nodes still load.
                    try
                    {
                        string strKey = xr.Name;
                        string strValue = xr.InnerText;
                        // This match ignores case, unlike the case-sensitive dictionary lookups in
                        // the getters.
                        if (strKey.Equals("Soft_TU3OF3LBU2VqTW", StringComparison.OrdinalIgnoreCase))
                        {
                            // The text is treated as a format string only when it contains "UK".
                            // Then {0} receives the version string and {1} receives the original
                            // language name (mLang, not the converted mGetLanguage). Any other
                            // text is stored as is, braces included.
                            if (strValue.Contains("UK"))
                                strValue = string.Format(strValue, phoAppVersion, mLang);
                        }
                        // Uses indexer assignment rather than Add, so a repeated element name
                        // keeps the last value instead of throwing.
                        CURLS[strKey] = strValue;
                    }
                    catch
                    {
                    }
                }
            }
            catch
            {

            }
            #endregion



        }

        #region 服务器URL
        /// <summary>
        /// 助手更新列表
        /// </summary>
        public static string ServerAssitantUpdate
        {
            get
            {
                // Returns the stored text unchanged, as every getter here does. Placeholders such
                // as those listed in the summaries are not filled here, and a table that lacks the
                // key makes the read throw KeyNotFoundException.
                return CURLS["SoftUpdate_cgqAXgqT6e"];
            }
        }

        /// <summary>
        /// 助手更新Log
        /// </summary>
        public static string ServerAssitantUpdateLog
        {
            get
            {
                // Reads a different key from ServerAssitantUpdateLogV3 and
                // ServerAssitantUpdateLogKK, so the three may hold different text.
                return CURLS["SoftUpLog_dxH3PQTF3Feg"];
            }
        }

        public static string ServerAssitantUpdateLogV3
        {
            get
            {
                return CURLS["SoftUpLogV3_3Uvs4SVDeWXJbF"];
            }
        }
        public static string ServeriTunesOffset
        {
            get
            {
                // ServeriTunesOffset, ServeriTunesOffsetCig and ServeriTunesOffsetSCInfo each read
                // their own key. Nothing ties their values together.
                return CURLS["iTunesOffset_N21OM3NR93s18"];
            }
        }

        public static string ServeriTunesOffsetCig
        {
            get
            {
                return CURLS["iTunesOffsetCig_sabcZ20mOKtSLItw5"];
            }
        }

        public static string ServeriTunesOffsetSCInfo
        {
            get
            {
                return CURLS["iTunesOffsetSCInfo_f2OIOSLSznvRRsrMMmF"];
            }
        }

        public static string ServerSoftInfo
        {
            get
            {
                return CURLS["SoftInfo_YhTl8DDsQBG"];
            }
        }

        /// <summary>
        /// 助手更新
        /// </summary>
        public static string ServerSoftUpdate
        {
            get
            {
                // Reads the same key as ServerAssitantUpdate, so both properties always return the
                // same text.
                return CURLS["SoftUpdate_cgqAXgqT6e"];
            }
        }

        /// <summary>
        /// 业务处理服务
        /// ?key={0}&keyVersion={1}
        /// </summary>
        public static string ServerSettings
        {
            get
            {
                // The template carries two placeholders, so it must go through string.Format with
                // both arguments before use. Passing fewer arguments throws FormatException.
                return CURLS["business2_c4uhGayIr1OyH9zvdZTy"];
            }
        }

        /// <summary>
        /// 获取ios设备信息
        /// </summary>
        public static string ServerGrappaData
        {
            get
            {
                return CURLS["deviceflash_zsjUvWdrK9R"];
            }
        }

        /// <summary>
        /// 获取授权服务
        /// ?deviceid={0}&machinecode={1}&appversion={2}&cosignsn={3}
        /// </summary>
        public static string ServerAuthorize
        {
            get
            {
                return CURLS["getAuthorize_OuUN6vf7E"];
            }
        }

        /// <summary>
        /// 获取手机助手授权服务
        /// </summary>
        public static string ServerAuthorizePhone
        {
            get
            {
                return CURLS["AndroidServices_uNwTviXsb"];
            }
        }

        /// <summary>
        /// 自主签名重置
        /// ?deviceid={0}&machinecode={1}&appversion={2}&lockid={3}&reservation={5}&appleName={6}
        /// </summary>
        public static string ServerAuthorizeReset
        {
            get
            {
                // The stored text is returned as loaded. Whatever placeholder indices it contains
                // decide how many arguments string.Format needs.
                return CURLS["ResetLock_33M30R9ea96"];
            }
        }

        /// <summary>
        /// 获取全球通授权
        /// ?assedeviceid={0}&assecosignsn={1}&deviceid={2}&machinecode={3}&appversion={4}&cosign={5}&cosignsn={6}
        /// </summary>
        public static string ServerAuthorizeSecond
        {
            get
            {
                return CURLS["getSecondAuthorize_P95Vzp1Uimw9m3RAJO7f"];
            }
        }

        /// <summary>
        /// 查询应用信息
        /// applist?applist={0}
        /// </summary>
        public static string ServerLookupAppInfo
        {
            get
            {
                return CURLS["applist_ezR5ApyGtm03dT403n4"];
            }
        }

        /// <summary>
        /// 一键安装服务
        /// </summary>
        public static string ServerOneKeyAPI
        {
            get
            {
                return CURLS["XmlProcess_mQkUquuydvIJn"];
            }
        }

        /// <summary>
        /// 推送消息服务
        /// ?key={0}&keyVersion={1}&datatype={2}
        /// </summary>
        public static string ServerPopMsg
        {
            get
            {
                return CURLS["Datalist_iqDaZmnlGorkac1HD"];
            }
        }

        /// <summary>
        /// 一键安装服务
        /// </summary>
        public static string ServerInstall
        {
            get
            {
                return CURLS["iPadOneKeyFlash_iylsGJ374Yh6"];
            }
        }

        /// <summary>
        /// 校验证书是否合法
        /// ?deviceid={0}&machinecode={1}&cosignsn={2}&color=&appversion={3}
        /// </summary>
        public static string ServerCheckCosignOverdue
        {
            get
            {
                return CURLS["check-cosign-avalible_RnGg9hGhgsYN163"];
            }
        }
        #endregion
        /// <summary>
        ///上传应用下载状态
        /// </summary>
        public static string PostDownloadStatus
        {
            get
            {
                return CURLS["DownStatistics_OAeJ7VkumwfAuD2yR7B"];
            }
        }

        /// <summary>
        /// 提交设备信息
        /// ?deviceid={0}&machinecode={1}&productType={2}&productVersion={3}&channel={4}&firmware={5}&cosignsn={6}&udid={7}
        /// </summary>
        public static string PostDeviceInfo
        {
            get
            {
                return CURLS["regiDeviceiPhoneByPrivate_oZGjC1vdC2Jh8iAyznCo"];
            }
        }
        public static string PostAndroidDeviceInfo
        {
            get
            {
                return CURLS["RegiDeviceInfo_7RXYq5oiv2dCwf5"];
            }
        }

        /// <summary>
        /// 提交助手信息
        /// ?kind={0}&machinecode={1}&deviceid={2}&asstain={3}&asstbirthtime={4}&installfromvristal={5}&asstappld={6}&asstapkdis={7}&appversion={8}&createdat={9}&channelid={10}&clientip={11}
        /// </summary>
        public static string PostAssistantInfo
        {
            get
            {
                return CURLS["regiDevicePCByPrivate_tSF4P3KIw04xgB9mJm3S"];
            }
        }

        /// <summary>
        /// 提交助手的安装记录
        /// ?installidallkinds={0}&kind={1}&deviceid={2}&name={3}&version={4}&platform={5}&launchcnt={6}&operatinglog={7}&silentoffline={8}&isundefined={9}
        /// </summary>
        public static string PostInstalledSoft
        {
            get
            {
                return CURLS["regiInstallinfoOffline_CmSh7mLD5YCR8t3Y2BWQ"];
            }
        }

        /// <summary>
        /// 提交授权结果
        /// ?cosignsn={0}&firmware={1}&machinecode={2}&returnato={3}
        /// </summary>
        public static string PostAuthroizeResult
        {
            get
            {
                return CURLS["return_auth_result_A88w6AVnmiuMIbgok"];
            }
        }

        /// <summary>
        /// 查询应用评论
        /// ?appid={0}
        /// </summary>
        public static string PostActionData
        {
            get
            {
                return CURLS["check_action_data_6kQSfUI5Lg"];
            }
        }

        #region 固定的URL
        /// <summary>
        /// 最普通的URL
        /// </summary>
        public static string ResourceAppPayment
        {
            get
            {
                return CURLS["ItangyuanPackageHelper_9o8skwp2T9a"];
            }
        }

        /// <summary>
        /// 下载公共头部
        /// </summary>
        public static string ResourceDownHeader
        {
            get
            {
                return CURLS["Download_JijNKZZ8hr"];
            }
        }

        /// <summary>
        /// 获取设备屏幕链接
        /// </summary>
        public static string ResourceScreenShotDevice
        {
            get
            {
                return CURLS["GetScreenPictures_mdxYATzco9bE"];
            }
        }

        /// <summary>
        /// 获取设备截屏
        /// </summary>
        public static string ResourceScreenShotShell
        {
            get
            {
                return CURLS["GetScreen_XgYEaOOj0uj"];
            }
        }

        /// <summary>
        /// 获取定制过后的Label链接
        /// </summary>
        public static string ResourceScreenShotMounterIni
        {
            get
            {
                return CURLS["GetIniO_JoJItKn7TF8yl"];
            }
        }

        /// <summary>
        /// 获取帮助文档
        /// </summary>
        public static string ResourceRegular
        {
            get
            {
                // Lookup is by exact key. Because the dictionary is case-sensitive, the key must
                // match the element name character for character.
                return CURLS["HelpFiles/index.html_M4qo50GA"];
            }
        }

        /// <summary>
        /// ipsw连接
        /// </summary>
        public static string ResourceSitePlist
        {
            get
            {
                return CURLS["PackageHelper_egeywEhJcLw"];
            }
        }
        /// <summary>
        /// ipsw连接V3
        /// </summary>
        public static string ResourceSitePlistV3
        {
            get
            {
                return CURLS["DpackageHelper_B2kjNrGxyXc"];
            }
        }
        /// <summary>
        /// 获取厂商信息
        /// </summary>
        public static string ResourceVendors
        {
            get
            {
                return CURLS["Vendors_lRjmN3Ei32yUIEpXNqPp"];
            }
        }

        /// <summary>
        /// Css样式
        /// </summary>
        public static string ResourceAppDetailCSS
        {
            get
            {
                return CURLS["MiddleCss_7YdXzrsJzf4ll"];
            }
        }

        /// <summary>
        /// jQuery.js
        /// </summary>
        public static string ResourceAppDetailjQuery
        {
            get
            {
                return CURLS["jquery_oEohFZvkycyhJa"];
            }
        }

        public static string ResourceAppDetailJS
        {
            get
            {
                return CURLS["Default_F0Y3DEmssy8"];
            }
        }

        public static string ResourceAppAPI
        {
            get
            {
                return CURLS["MiddleJs_GpSrfEmS0h3Wa6"];
            }
        }

        /// <summary>
        /// 反馈页面
        /// ?deviceid={0}&userid={1}&devicemac={2}
        /// </summary>
        public static string PageFeedback
        {
            get
            {
                return CURLS["Feedback_uMzVTxqYk"];
            }
        }

        /// <summary>
        /// 欢迎
        /// </summary>
        public static string PageWelcome
        {
            get
            {
                return CURLS["Welcome_PoKSgf8KCkn"];
            }
        }

        /// <summary>
        /// 帮助文档
        /// </summary>
        public static string PageFAQ
        {
            get
            {
                return CURLS["FAQ_sr4ayHwEve"];
            }
        }

        public static string PageRegisterAppleID
        {
            get
            {
                return CURLS["PageRegisterAppleID_1iooXeVyu2161"];
            }
        }

        /// <summary>
        /// 无设备接入页面
        /// </summary>
        public static string PageNoDevice
        {
            get
            {
                return CURLS["NoDevice_DkGhpjOD8O"];
            }
        }
        public static string PageInstallFailed
        {
            get
            {
                return CURLS["InstallFailed_5IXrXPQyv"];
            }
        }

        public static string PageHome
        {
            get
            {
                return CURLS["Home_HQMm3BVgM30"];
            }
        }

        public static string PageJailbreak
        {
            get
            {
                return CURLS["PageJailbreak_iJWgqFQeevjlUo"];
            }
        }

        public static string PagePhotoRepair
        {
            get
            {
                return CURLS["PhotoRepair_I9N0aognT0"];
            }
        }

        public static string PageNote
        {
            get
            {
                return CURLS["Note_hNoCZSFGbH"];
            }
        }
        public static string PageInstalliTunes
        {
            get
            {
                return CURLS["MaunaLoaAssistant_TQ9QqiXfpekg"];
            }

        }

        public static string PageUnInstalliTunes
        {
            get
            {
                return CURLS["MaunaLoaAssistantFailed_7liB4bGKS7FtUT"];
            }
        }

        public static string PageTuiPhotoHelp
        {
            get
            {
                return CURLS["TuiPhotoHelp9_8s9xg3bANG3Cl7ad1"];
            }
        }
        public static string PageInstalliTunesFailed
        {
            get
            {
                // Reads the same key as PageUnInstalliTunes, so the two properties always return
                // the same text.
                return CURLS["MaunaLoaAssistantFailed_7liB4bGKS7FtUT"];
            }
        }
        public static string PageAuthroizeHelper
        {
            get
            { 
                return CURLS["ResetIDHelp_krmIWchFX08j0"];
            }
        }

        #endregion
        #region 中国区特有的URL
        /// <summary>
        /// 获取应用商店中对应的应用详情
        /// ?userid={0}
        /// </summary>
        public static string ChinaAppDetail
        {
            get
            {
                // No region check happens in the getter. The language file loaded at startup
                // decides the text, and a file without this key makes the read throw.
                return CURLS["PretendCarriageReturn_TDGpkzaDQaKD"];
            }
        }

        /// <summary>
        /// 获取应用商店中对应的应用详情
        /// ?tradedeviceid={0}
        /// </summary>
        public static string ChinaCarrierHelper
        {
            get
            {
                return CURLS["CarrierHelper_cbNQdOsGH3"];
            }
        }

        /// <summary>
        /// 获取应用商店中对应的应用详情
        /// ?tradedeviceid={0}
        /// </summary>
        public static string ChinaCarrierTheme
        {
            get
            {
                return CURLS["CarrierTheme_U5E46CFW138quh"];
            }
        }

        /// <summary>
        /// 无效机型页面
        /// </summary>
        public static string ChinaCarrierNotVaild
        {
            get
            {
                return CURLS["CarrierInvaild_MLhT6INk6UW"];
            }
        }

        public static string ChinaMusicSearchKey
        {
            get
            {
                return CURLS["MusicKey_ybCWtMFtEvWeiMC"];
            }
        }

        public static string ServerTui
        {
            get
            {
                return CURLS["Small_MThGvmYFaJ6"];
            }
        }
        public static string ChinaRubbishUserCount
        {
            get
            {
                return CURLS["ThisString_3i1RMMCE0KEDHEbtl5"];
            }
        }
        public static string ChinaRubbishUnClearApp
        {
            get
            {
                return CURLS["Start_cVEmK1y9srC"];
            }
        }
        public static string ChinaGetAppData
        {
            get
            {
                return CURLS["InTheUser_88p0ZaHvKNe"];
            }
        }
        public static string ChinaGetAppUrl
        {
            get
            {
                return CURLS["TheTime_GPUK5wj3wGJesoz9FsS"];
            }
        }
        public static string ChinaMoreHome
        {
            get
            {
                return CURLS["ShellNormal_1GBoder4XM1qEE"];
            }
        }
        public static string ChinaMoreTui
        {
            get
            {
                return CURLS["ATestTime_tn5qR9kVESkf7rd8xD"];
            }
        }
        public static string ChinaMoreApp
        {
            get
            {
                return CURLS["Good_HtS8H4Ar0aOfRKY8KX0H"];
            }
        }
        public static string ChinaYueYuZhuShou
        {
            get
            {
                return CURLS["Hehe_4W0hWeirYsO"];
            }
        }
        #endregion
        #region 堆糖区的URL
        /// <summary>
        /// 堆糖区获取应用商店中对应的应用详情
        /// ?appid={0}
        /// </summary>
        public static string AppDownloadInfo
        {
            get
            {
                // Like the China-region getters, this depends only on whether the loaded language
                // file defines the key.
                return CURLS["appdistributioninfo_eb9XFgaXzEKzU"];//应用商店
            }
        }

        /// <summary>
        /// 堆糖区销售跟踪
        /// ?email={0}&name={1}&phone={2}&qq={3}&source={4}
        /// </summary>
        public static string SalesInfoUrl
        {
            get
            {
                return CURLS["regiSalestrackInformation_CwUlTjECPBKv7B1vv"];
            }
        }

        /// <summary>
        /// 安装deb的远程服务器
        /// ?logiscosignsn={0}&deviceid={1}&devicemodel=iPhone3,2
        /// </summary>
        public static string DebDownloadCenter
        {
            get
            {
                // The fixed "iPhone3,2" in the documented template sits outside braces, so
                // string.Format passes its comma through untouched.
                return CURLS["Error_sPWYmwDJweluzSgUm90Z"];
            }
        }
        #endregion

        #region 手机助手URL
        public static string AndroidAppInfoPage
        {
            get
            {
                return CURLS["AndroidApp_IJmOgHsp2MTR"];
            }
        }
        #endregion

        #region 官方服务url
        /// <summary>
        /// 助手官方帮助文档
        /// </summary>
        public static string SupportWebSite
        {
            get
            {
                return CURLS["Support_FYpw3mWV6"];
            }
        }
        #endregion

        public static string AndroidDriver
        {
            get
            {
                return CURLS["AndroidDriver_zhTySkJomKgsIa1Q"];
            }
        }
        public static string AppInfoPage
        {
            get
            {
                return CURLS["AppInfoPage_H23Ytu3sj"];
            }
        }
        public static string quameVikHonePage
        {
            get
            {
                return CURLS["quameVikHonePage_7SMmAot4YggsFH48I6"];
            }
        }
        public static string UnrecognizeDevicePage
        {
            get
            {
                return CURLS["WeCanHome_bbCiWaozVhp1"];
            }
        }
        /// <summary>
        /// 太低无法处理
        /// </summary>
        public static string iTunesIsTooLow
        {
            get
            {
                return CURLS["AssistantVersionTooLow_aSVRhRxIxzeb"];
            }
        }
        public static string iOSAppEditor
        {
            get
            {
                return CURLS["IOSAppOpEditor_wUbw0Vaec7YxF"];
            }
        }
        public static string AndroidAppEditor
        {
            get
            {
                return CURLS["AndroidAppOpEditor_1YfyB0KItFYGhc"];
            }
        }
        public static string quameVikWeiBo
        {
            get
            {
                return CURLS["YourUrl_bhFOEL4qzYE35k72"];
            }
        }
        public static string WeixinEmoticon
        {
            get
            {
                return CURLS["WeChatLowMatch_CEaJajlDF88"];
            }
        }
        public static string ServerAssitantUpdateLogKK
        {
            get
            {
                return CURLS["YourUrl_sEPRmYh9EVv6tou8sD"];
            }
        }
        public static string ServerAssitantUpdateLogWXEmoticon
        {
            get
            {
                // A separate entry from the other update-log keys. Missing it in a language file
                // affects only this property.
                return CURLS["SoftUpLogWXEmoticon_W74X8El3WB3JVRLE"];
            }
        }

        public static string AndroidDaemon
        {
            get
            {
                return CURLS["AndroidDaemon_q9h1Tfv73u0"];
            }
        }
        public static string AndroidMarket
        {
            get
            {
                return CURLS["ShellHomeFood_txVBSIw1V"];
            }
        }
        public static string AndroidAppUpdate
        {
            get
            {
                return CURLS["AndroidSoftUpdate_2XZ1CHt5g"];
            }
        }

        public static string AndroidVendors
        {
            get
            {
                return CURLS["YeahWeCom_iCd2IHruJJd7NOaxTG0f"];
            }
        }
        public static string ServerSoftRepair
        {
            get
            {
                return CURLS["NotLook_MkQ0kHSMYsi7Z2"];
            }
        }

        public static string AppDetail
        {
            get
            {
                return CURLS["StayInThe_Dn4LWnQb9ob"];
            }
        }
        public static string AndroidDetail
        {
            get
            {
                return CURLS["CVMm9FLQhOoMTNXo"];
            }
        }

        public static string ServerPush
        {
            get
            {
                // The last lookup in the table. Adding a URL means adding both an element to each
                // language resource and a getter here with the same key.
                return CURLS["BusinessInteraction_yTxdoJcsyg"];
            }
        }
    }
    /// <summary>
    /// Parses a URL once, at construction, into three read-only parts. Nothing is re-parsed
    /// afterwards.
    /// </summary>
    public class UrlArgs
    {
        string mStrMainUrl;
        string mStrParaUrl;
        string mStrRootUrl;

        public UrlArgs(string url)
        {
            // RemoveEmptyEntries drops empty pieces. "a.aspx?" yields just ["a.aspx"], and "?id=1"
            // yields ["id=1"], which then becomes the root. An empty string yields no pieces, so
            // Url[0] throws IndexOutOfRangeException out of the constructor.
            string[] Url = url.Split(new string[] { "?" }, StringSplitOptions.RemoveEmptyEntries);
            mStrRootUrl = Url[0];
            string MainUrl;
           if (mStrRootUrl.Contains("/"))
            {
                int lastFlagIndex = mStrRootUrl.LastIndexOf("/");
                MainUrl = mStrRootUrl.Substring(0, lastFlagIndex);
            }
            else
            {
                // With no slash, for example "y.aspx?id=1", MainUrl equals RootUrl.
                MainUrl = mStrRootUrl;
            }
            this.mStrMainUrl = MainUrl;
            try
            {
                // Only the second piece is kept, so "a?b?c" gives "b" and "c" is lost. With no
                // query, Url has one element, the index throws, and the catch sets the empty
                // string.
                this.mStrParaUrl = Url[1];
            }
            catch
            {
                this.mStrParaUrl = "";
            }
        }

        public string MainUrl
        {
            get { return this.mStrMainUrl; }
        }

        /// <summary>
        /// Holds the query text without the leading "?", or "" when there is none.
        /// </summary>
        public string ParaUrl
        {
            get { return this.mStrParaUrl; }
        }

        public string RootUrl
        {
            get { return this.mStrRootUrl; }
        }
    }
}
