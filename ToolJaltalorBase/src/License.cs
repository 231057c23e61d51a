/*
 * Writes the product's name, version and notice together with trial settings into an encrypted
 * license file, and later reads such a file back to decide whether it grants use. MakeLicenseFile
 * builds comma-separated key/value lines and saves them through saveConf_Encry. loadLicenseFile
 * decrypts the file with loadConf_Encry and passes the text to checkLicense, which fills
 * clsTrialCount, clsIsTrial and clsAuthentication. licenseControl then reads those fields and
 * counts trial uses down in memory. SoftWareName, Ver and CopyLight must be set before loading,
 * because checkLicense compares the file against them.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ToolJaltalorBase
{
    public class License : EncryFile
    {
        /// <summary>
        /// These three fields are compared for exact equality with the softWareName, copyLight and
        /// Ver lines of a license file.
        /// </summary>
        string clsSoftWareName;
        string clsVer;
        string clsCopyLight;

        /// <summary>
        /// Starts true, and checkLicense never resets it, so a file without an IsTrial line keeps
        /// the earlier value.
        /// </summary>
        bool clsIsTrial = true;
        /// <summary>
        /// -1 means no count has been read yet; checkLicense sets it back to -1 before parsing.
        /// </summary>
        short clsTrialCount = -1;
        bool clsAuthentication = false;
        /// <summary>
        /// Holds a version split into a major part and up to two single-character minor digits; the
        /// comparison uses only Major.
        /// </summary>
        struct _Ver
        {
            public string Minor1;
            public string Minor2;
            public string Major;
        }
        _Ver Ver_me;
        _Ver Ver_file;
        public License()
        {
            SoftWareName = "";
            clsVer = "";
            clsCopyLight = "";
            clsTrialCount = -1;
            clsAuthentication = false;
            clsIsTrial = true;
        }

        public string SoftWareName { get => clsSoftWareName; set => clsSoftWareName = value; }
        public string Ver { get => clsVer; set => clsVer = value; }
        public string CopyLight { get => clsCopyLight; set => clsCopyLight = value; }
        public bool isTrial { get => clsIsTrial; set => clsIsTrial = value; }
        public short Trialcount { get => clsTrialCount; set => clsTrialCount = value; }
        /// <summary>
        /// Exposes the trial count as text; the setter throws on text that is not a valid short.
        /// </summary>
        public string clsTrialCountCopyLight
        {
            get => Conversions.ToString(clsTrialCount);
            set => clsTrialCount = Conversions.ToShort(value);
        }
        /// <summary>
        /// Reads back as "True" or "False"; the setter uses VB boolean conversion.
        /// </summary>
        public string Authentication { get => Conversions.ToString(clsAuthentication); set => clsAuthentication = Conversions.ToBoolean(value); }

        /// <summary>
        /// Parses decrypted license text and returns a boxed bool that is true only when name,
        /// notice and major version match this instance and the file's authentication flag is true.
        /// </summary>
        object checkLicense(string str)
        {
            var returnValue = default(object);

            string[] arraysrc, arraysrc2;
            short i;
            var SidaCopy = false;
            var SidaName = false;
            var Sida = false;

            clsTrialCount = -1;
            clsAuthentication = false;
            try
            {
                // The trailing CRLF leaves an empty last element that matches no case; unknown
                // keys such as Date are skipped the same way.
                arraysrc = Strings.Split(str, "\r\n", -1, CompareMethod.Binary);
                // The checked cast throws for more than 32767 lines, and the catch then returns
                // false.
                var loopTo = checked((short)(arraysrc.Length - 1));
                for (i = 0; i <= loopTo; i = (short)unchecked(i + 1))
                {
                    // A known key on a line without a comma has no element 1, so reading it throws
                    // and the whole check fails.
                    arraysrc2 = Strings.Split(arraysrc[i], ",", -1, CompareMethod.Binary);
                    switch (arraysrc2[0] ?? "")
                    {
                        case "copyLight":
                            {
                                // Only the text before a second comma is compared, so a notice
                                // containing a comma never matches.
                                if (Operators.CompareString(clsCopyLight, arraysrc2[1], false) == 0) SidaCopy = true;
                                break;
                            }
                        case "Ver":
                            {
                                // バージョン確認

                                bool sida = true;
                                // Appending a dot makes "2.15" split into "2", "15" and "" (upper
                                // bound 2), which gives Major "2", Minor1 "1" and Minor2 "5";
                                // "2.1.5" gives four parts and is rejected.
                                var argstr = arraysrc2[1] + ".";
                                string[] strarray = Strings.Split(argstr, ".", -1, CompareMethod.Binary);
                                if (2 == Information.UBound(strarray, 1))
                                {
                                    Ver_file.Major = strarray[0];
                                    if (1 == strarray[1].Length)
                                    {
                                        Ver_file.Minor1 = strarray[1];
                                        Ver_file.Minor2 = "";
                                    }
                                    else if (2 == strarray[1].Length)
                                    {
                                        Ver_file.Minor1 = Strings.Left(strarray[1], 1);
                                        Ver_file.Minor2 = Strings.Right(strarray[1], 1);
                                    }
                                    else
                                    {
                                        sida = false;
                                    }
                                }
                                else
                                {
                                    sida = false;
                                }
                                argstr = clsVer + ".";
                                strarray = Strings.Split(argstr, ".", -1, CompareMethod.Binary);
                                if (2 == Information.UBound(strarray, 1))
                                {
                                    Ver_me.Major = strarray[0];
                                    if (1 == strarray[1].Length)
                                    {
                                        Ver_me.Minor1 = strarray[1];
                                        Ver_me.Minor2 = "";
                                    }
                                    else if (2 == strarray[1].Length)
                                    {
                                        Ver_me.Minor1 = Strings.Left(strarray[1], 1);
                                        Ver_me.Minor2 = Strings.Right(strarray[1], 1);
                                    }
                                    else
                                    {
                                        sida = false;
                                    }
                                }
                                else
                                {
                                    sida = false;
                                }
                                if (sida)
                                {
                                    // A file at "2.3" passes for this "2.15", while "1.9" against
                                    // "2.0" fails.
                                    if (Operators.CompareString(Ver_me.Major, Ver_file.Major, false) != 0) sida = false;
                                }
                                else
                                {
                                    // A malformed version on either side shows a warning box and
                                    // fails the version check, but the loop still reads the other
                                    // lines.
                                    Interaction.MsgBox("ライセンスファイルエラー\r\n設定エラー", MsgBoxStyle.OkOnly, "警告");
                                }

                                // The last Ver line decides; if there is no Ver line, Sida stays
                                // false and authentication fails.
                                Sida = sida;
                                break;
                            }

                        case "softWareName":
                            {
                                if (Operators.CompareString(clsSoftWareName, arraysrc2[1], false) == 0) SidaName = true;
                                break;
                            }

                        case "trialCount":
                            {
                                // Parses as int and then narrows with a checked cast, so "40000"
                                // throws OverflowException and falls into the catch.
                                clsTrialCount = checked((short)int.Parse(arraysrc2[1]));
                                break;
                            }

                        case "authentication":
                            {
                                clsAuthentication = Conversions.ToBoolean(arraysrc2[1]);
                                break;
                            }

                        case "IsTrial":
                            {
                                clsIsTrial = Conversions.ToBoolean(arraysrc2[1]);
                                break;
                            }
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception discards everything parsed so far: the count becomes 0 and
                // authentication false.
                clsTrialCount = 0;
                clsAuthentication = false;
                returnValue = false;
                return returnValue;
            }

            // All four conditions must hold; for example, a matching name and notice with a
            // different major version gives false even when the file says True.
            clsAuthentication = SidaCopy & SidaName & Sida & clsAuthentication;
            returnValue = clsAuthentication;
            return returnValue;
        }
        /// <summary>
        /// Returns a boxed bool. A decryption failure leaves an empty string, which matches nothing
        /// in checkLicense and so gives false.
        /// </summary>
        public object loadLicenseFile(string path, string password)
        {
            string str = "";
            // --------------------------------
            // ユーザーデータファイルを読み込む　初期設定
            // --------------------------------
            if (loadConf_Encry(path, ref str, password))
            {
                if (Conversions.ToBoolean(checkLicense(str)))
                {
                    return true;
                }
            }

            return false;
        }
        /// <summary>
        /// Returns false unless a license was authenticated. A non-trial license always returns
        /// true and leaves the count alone.
        /// </summary>
        public object licenseControl()
        {
            // --------------------------
            // 使用できるかどうかを確認する　保存しないで
            // --------------------------
            if (clsAuthentication)
            {
                if (clsIsTrial)
                {
                    // The count drops on each call and is not written back; with a count of 3,
                    // calls return true, true and then false, and the count stops at 0.
                    clsTrialCount += -1;
                    if (clsTrialCount <= 0)
                    {
                        clsTrialCount = 0;
                        return false;
                    }
                }

                return true;
            }
            else
                return false;
        }
        
        /// <summary>
        /// Always writes authentication as True, along with a Date line that checkLicense ignores.
        /// Values must not contain commas or CRLF, or they will not read back as equal.
        /// </summary>
        public bool MakeLicenseFile(string path, string password, bool IsTrial, short trialNum)
        {

            // --------------------------
            // データをファイルに保存
            // --------------------------
            string str = "softWareName," + clsSoftWareName + "\r\n";
            str = str + "Ver," + clsVer + "\r\n";
            str = str + "copyLight," + clsCopyLight + "\r\n";
            str = str + "trialCount," + trialNum.ToString() + "\r\n";
            str = str + "IsTrial," + IsTrial.ToString() + "\r\n";
            str = str + "authentication," + true.ToString() + "\r\n";
            str = str + "Date,"+DateAndTime.Now.ToString() + "\r\n";


            // Returns the save result; an exception raised while opening the file still reaches
            // the caller.
            return saveConf_Encry(path, str, password);
        }
    }
}
