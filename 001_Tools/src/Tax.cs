/*
 * Sends invoices held in an AccWinData.dsTax dataset to the taxpayer service, and runs inquiries
 * and taxpayer lookups against it, through the shared TaxApiService.Instance of the TaxCollectData
 * library. The constructor must run first: it stores the taxpayer ID and the decoded private key
 * and passes them to TaxApiService.Instance.Init, which the later calls use. Most network methods
 * follow one pattern. They show a wait message, call GetServerInformation and then RequestToken,
 * make the real request and hide the message; on an exception they hide it, show the error
 * prefixed with ConnectionErrMsg and return null or an empty string. Inquiry answers become rows
 * of the dataset's Results table by searching the text of each InquiryResultModel for fixed
 * markers.
 */
using AccWin.AccTools;
using FenletorLib;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using TaxCollectData.Library.Business;
using TaxCollectData.Library.Dto;
using TaxCollectData.Library.Dto.Config;
using TaxCollectData.Library.Dto.Content;
using TaxCollectData.Library.Dto.Properties;
using TaxCollectData.Library.Dto.Transfer;
using TaxCollectData.Library.Enums;

namespace Tools
{
    /// <summary>
    /// Apart from its two credential fields, an instance keeps no state between calls; results are
    /// returned to the caller or, in SendInvoicesByTable, written into the caller's dataset rows.
    /// </summary>
    public class Tax
    {
        #region مقدار دهی اولیه سامانه مالیاتی
        /// <summary>
        /// Values line up with the integer Ins column of FactorHeaderRow, which SendInvoicesByTable
        /// casts to this enum. The three non-main kinds drop or swap several header fields there,
        /// and a cancellation also goes out with no body lines.
        /// </summary>
        public enum InsStatus
        {
            None = 0,
            InsMain = 1, //اصلی
            InsModify = 2,  //اصلاحی
            InsCancel = 3, //ابطال
            InsReturn = 4, //برگشتی
        }

        /// <summary>
        /// The setter passes every assigned value through Language.ReversNumFromStandardText before
        /// storing it, so reading back may not give the exact string assigned. The constructor
        /// assigns through this setter, so Init receives the converted form.
        /// </summary>
        public string TaxUID { get { return _TaxUID; } set { _TaxUID = Language.ReversNumFromStandardText(value); } }


        /// <summary>
        /// Encodes the given ID with AccConfigurationValues.EnCode and searches for the result
        /// inside Valids1 with string IndexOf. The search covers the whole concatenated string, so
        /// a match counts wherever it occurs, not only where an entry starts.
        /// </summary>
        public static bool TaxUIDIsValid(string TaxUID)
        {
            return (Valids1.IndexOf(AccConfigurationValues.EnCode(TaxUID)) >= 0);
        }

        /// <summary>
        /// Runs the same search as TaxUIDIsValid but returns the character position of the first
        /// match in Valids1, or -1 when there is none. The result is a position in the string, not
        /// an entry number.
        /// </summary>
        public static int TaxUIDIndex(string TaxUID)
        {
            return Valids1.IndexOf(AccConfigurationValues.EnCode(TaxUID));
        }

        /// <summary>
        /// The stored text may carry one of two prefixes that choose how it is turned into the key.
        /// After the eight-character prefix, the rest is decoded with a key built from the
        /// company's trimmed financial code, the literal "MMHF" and the trimmed system name, so the
        /// same stored text gives a different key under another company configuration. After the
        /// five-character prefix, the rest goes to the one-argument DeCode. Any other value is
        /// returned unchanged. Example: a stored "MMABOxyz" yields DeCode("xyz").
        /// </summary>
        public string TaxPrivateKey
        {
            get
            {
                // The two prefixes differ at their third character, so neither can shadow the
                // other whichever is tested first. The first branch also reads
                // SharedData.AppConfig.Company on every access.
                if (_TaxPrivateKey.StartsWith("MMHABOFA"))
                    return AccConfigurationValues.DeCode((SharedData.AppConfig.Company.FinancialCode.Trim() + "MMHF" + SharedData.AppConfig.Company.SysName.Trim()), _TaxPrivateKey.Substring(8));
                else
                if (_TaxPrivateKey.StartsWith("MMABO"))
                    return AccConfigurationValues.DeCode(_TaxPrivateKey.Substring(5));
                else
                    return _TaxPrivateKey;
            }

            // Stores the raw value; decoding happens on every read, not here.
            set { _TaxPrivateKey = value; }
        }

       
        /// <summary>
        /// Both backing fields start as empty strings rather than null, so the StartsWith checks in
        /// the getter do not meet null before the first assignment.
        /// </summary>
        private string _TaxUID = string.Empty;
        private string _TaxPrivateKey = string.Empty;

        /// <summary>
        /// Placed ahead of E.Message in every azExceptionShow box this class shows.
        /// </summary>
        public const string ConnectionErrMsg = "با توجه به این خطای پیش‌بینی نشده، لطفاً پس از بررسی صحت ساعت سیستم، از این رایانه وارد سامانه مودیان شوید. پس از اطمینان از فعال بودن شناسه حافظه مالیاتی با پشتیبانی تماس بگیرید. \n";
        /// <summary>
        /// Passed as the title to every azExceptionShow.Show call in this class.
        /// </summary>
        public const string SubSysTitle = "سامانه مالیاتی";

        /// <summary>
        /// Both properties are assigned before Init, so Init receives the converted ID from the
        /// TaxUID setter and the decoded key from the TaxPrivateKey getter. The other instance
        /// methods call TaxApiService.Instance, which this Init sets up, so a Tax must be
        /// constructed before they are used.
        /// </summary>
        public Tax(string MemodyID, string TaxPKey, string TaxWebService, bool HardToken, string HardTokenID)
        {
            TaxUID = MemodyID;
            TaxPrivateKey = TaxPKey;
            // The decoded key is wrapped in a SignatoryConfig, NormalProperties is passed with
            // default construction, and TaxWebService is handed straight through as the service
            // address.
            TaxApiService.Instance.Init(TaxUID, new SignatoryConfig(TaxPrivateKey), new NormalProperties(), TaxWebService);
        }

        /// <summary>
        /// Read only through Valids1 by TaxUIDIsValid and TaxUIDIndex. It is never split into
        /// entries, so the whole text is a single search space.
        /// </summary>
        private static readonly string Valids = "wWRSRMed+9sAK+3tbZsi7A==MMypjkw7CkCYxROhc4jBBWQ==MXtVqwTd1sRSa5XYkDCmS0A==MTwuFLJGXMzPuPm89Y+RD8Q==MTwuFLJGXMzMgZ28jj3gn3A==MPWdGCyLK4T016G1SteUrOQ==MJGT0h0JIMBxLxlFYUxdfJA==MU1GclFGbsgpOo3rptPcf7w==MTwuFLJGXMzP614sHR60BSA==MuWoW12pSLzRgO4D1QLxvwQ==MSKQZ2Gq2TtwKgrtEOzpC+g==MG0vv3fwK+qqBlcdX2JQHGw==MRbHGsE3ZvNK84p4TD9HOEQ==MuNr1dsLncBeW256cNhiRdw==MbDol/7rNCOuuE1TLpgKtBA==MLQjFR9TQ4hRkk4582k24ng==MtbIMXzwpHFTNOXpJkmy1Cg==MAWWcsOzrHmTwMlShBRNeTw==Mz2QZbOcV9/yUth0WrnymwQ==MjN8iMUfBRgpzZmVWsHe1rA==MuSKZAPePfxyudf3fhEKlqA==MwWRSRMed+9shuvqDxrA7AA==MEZwamEurOc1K04JEaXmxYA==M1UZgvMtysn74cKqvtQwXXA==MDBeX19fZ1Xr9efyignGnXg==Mhzg42y3pdfOFzW3i6IqRMQ==MC94iDtgr0OIR1es8/FrAww==M3SZZHDGVhCxd9GBI7VNLXw==MG2y1JGlskkPcy/+4rxlXOg==M5z+dHzAXvtFgqJ3mpS4q5w==MasTDv7NlhHewzsv7YZBFiQ==M3SZZHDGVhCxd9GBI7VNLXw==M8SGs1Mex1ayzTOoTFSBBUA==Mf7b4/vOGYiGv0QVn46dlCw==MMqgXdFYJ+1wFCHufHWGmBg==MasTDv7NlhHdSLTRvx0xkgA==M1IYqxc2HcUQGhWeM0xNW9w==MmjAprd6gc6ALJuShK/6sdg00M2rGmmrPb/VOdnHPBel6eFA==M9eJKNZudfRmYFVb0KkxoSQ==MO8kNSnGKgcWbBkKalOz55g==MmjAprd6gc6ALJuShK/6sdg==MWZ4TMmfoT+dH4IaKrOjVow==M3SZZHDGVhCx56PIf/x3PTw==MSdd17mWdENzgTx9XrwZ3Zw==MmQQORsnMiIVY4Ie6TuadcA==M8SGs1Mex1ayzTOoTFSBBUA==Mf7b4/vOGYiGv0QVn46dlCw==M8SGs1Mex1awfQmxU9gW5jA==Mw9WaTUtjbZ9p5fELiYFQ6g==MYTXGwlb9JcyEA5+b6mBuOQ==MY8nrn7wqplBNCLz4Mxfiwg==MY8nrn7wqplAnl4iqTbvRzw==M7t2Y+z14krxmqR5YE/CJCw==MYTXGwlb9JcyroxrVITg9pQ==MY8nrn7wqplBlU/J1aM/dtg==McIWrM4O45KhG28m/FKMz2g==McIWrM4O45KgeLzAZ7zIlRA==M/AqxxIjcQuQfbMUc8DYPkA==M/AqxxIjcQuTD688WNScJNA==MhTbBmhzjMxNjDNHVAiaXWg==M30lpqWYhOaLrGsi1mvZkhA==MCrQuvFQ+7+UuKzIrtolV3A==MW2V4Uuw+xF2eTxEIJmUfUw==MPxbLFrARGcAGjnUq8Ouqeg==MQ9QrQFpolo0n6w6j747UZg==MPLUbKuvQ4N89ezT2kaylxw==MU1zY7KA0ELWhNzIdyBFDGA==M1y3i6CE+XG/0ILU19DVV2A==MKzKqvNDK11ShtwkNLH1efg==MeFCYmPecoob3GxBpEDr7UA==MuzP02hy+wXpSN7dnZq1UJQ==MLzWDhtpAsNJOOCos+KwAKw==M5pS/Z7uOILu2EBmIZZIXlw==M5pS/Z7uOILuWZeo11HEMjg==Mtv/Az0SOm6wOl1QaeB1hwQ==MTxm1kmqc8wBEG+yElWUY8Q==MKltPyTXf2iEhk3wj3OLrGQ==MAqPsHSk1dmGakUZG/xGOUQ==MWK59mTnq06EKiWnZ8GedJA==MvmopJ6w4kjwuTmmMbiVixg==M9pC7A5B8ofjrcQhzGanmLA==MoeTXJ/xN0wunga4W4PkShg==Mmesd65cgty2Z4EWdMP2g3w==MjfsBYqntUKQFLuGP2N9+gA==MjfsBYqntUKRi3DphRJ3z0Q==MfSVoRMBY5YOPC+3kN4N6kw==MaY1JwJf3C5kqMg/NHKmQcw==MUN8nf190iSsd4QiKVg2xXQ==M5BO7GgC772uYUw/OGgoTFA==MidJ6xkmlDogIEUe+m0AVZw==MwiSaNLPDtPobu7UPR92IEg==Mz2QZbOcV9/yFT2FLRLhOIw==MqBlQsXSeDD5hWeA9vFhAkg==Mm6Lebw7iJxx=m6Lebw7iJxx=MOfOpJcJF6KcjXJNE2zZikw==MaanwCHdVtzWbcma6DKwYvQ==M5pKZDhgkpygwIIE5XqUhGg==M2wWSoSRc07YAj7jiZXSMVw==MG2y1JGlskkObc9zm0fNKfQ==M9UNHeHGyPsrcMQ9RB19XQg==M1y3i6CE+XG/pZ/YZR9R9jw==MvmopJ6w4kjz0nnKoIOs/sA==MIsTpiJb2f6AOiHPeVQDl8A==MLMz1Isnk19E3WPkCb9pw3w==M65PJZFCdmLxR/h9za5MucQ==MOfOpJcJF6KdtX2e2M9a0sQ==MjmWDFIFZ1NYBcW81vqmHvw==MI0fNOAiIpggdPz1HhA/l2A==MI0fNOAiIpgiNZPbQxT4GfQ==MOS1FWb1M6y9tOll0AI5HnA==M9UNHeHGyPsoEgR7RcPn3aQ==MhsOnwcGIotImhratH7qi3Q==MKD5j57OsgDmYgZCqoMllqA==MKD5j57OsgDnfC3WCe/omTg==MvO0Hf1xYFw0gp4cyqvcLUQ==M9OhvFcvqvCRMv5uy7T/+Xw==M9OhvFcvqvCQJrKbhsl5JCA==MKVxPrVpPPQsXxZnE6a/OvQ==MuzP02hy+wXqM5FVKp/pSwA==M2dErxMJgr3i6daYX7TXq/A==MvO0Hf1xYFw0VDqpBYm+ajQ==MUN8nf190iSvW8+CVroEO1w==MLyVCepSDjgmI+mjqBFXP9w==MidJ6xkmlDogRRvrkYxV9Ig==Mmesd65cgty1iUSS2AoAJDA==MKzKqvNDK11TTs5XWBjQrow==Mmesd65cgty1iUSS2AoAJDA==M39cfMYd6cJF1YVgjzGn+Zg==M8ZHdUTM6bGBKQB2J7awtmw==Mg3wmtsmtEaOA40CNp0h+EQ==M5BO7GgC772tDx5OZ/H9O0w==M1UZgvMtysn53EQzEJ7pPPw==MuzP02hy+wXoFx+lPTeVZvA==MvO0Hf1xYFw0ANdHrjFd80w==MtE3Tonawz331EhboHcbgyA==MS5Rz/lzRS4KHmrk72ZzJYA==MSbeW2PYAy9iFrY/cVej5CA==MkO1sxmSjdFdDAFlbGWhbaA==MendDxAeCbjalxFsRrsj9XA==MeHF6M8SzgbzRo2idmcwiqg==MNR6CxgK+0/Swdjye//kAjw==MDxS7hRagfuFWiyqfk/qABg==MiVr6uHdHdovMJ+eYto/HLw==MO8kNSnGKgcU2lNkMKvMEKQ==MhKHiFuMn8Et3H3z5EDAHkA==MaKl3O+MCT8NRqDp2l/sg5Q==MndCOl4zxNjUMFRSQUuiswA==MYdrmR2OKjPsY9ekNxOS6ow==M5BO7GgC772uYUw/OGgoTFA==MuzP02hy+wXrOP75dwXmRkQ==MzLsj5Olfi4XOgkU7kDcHXQ==MrX6KBMLmTmmf2F+HskzbmQ==MZoxLB8/grFrq9QabySj5MQ==MmQQORsnMiIXqEIGGBx79xA==MuzP02hy+wXoLFZHG8KZ1jQ==MuzP02hy+wXoRVpZOQRDtQw==MOzq21kKkEgdFdrmEzMhikA==MEDpr3SIJJ+MoLf+e7QIdLg==MKDxnNptmist9wnr6RdiVCw==MhTbBmhzjMxPUK7utK584sQ==MDkeSUXiaZUE7rjmR3ftMPA==MNMgRjoKoGTF7iEUX/bImdA==MbDol/7rNCOtvZ3F03MMDdA==MW2V4Uuw+xF2bnom7jNP8Wg==Mer2FHRMYwUsPdOaXIw+g9A==MG5olt6QKOAUcCJ5ZFJcdwg==MbdVHEMv3CmJyKvJ+zM2HOA==MpVcaFacdwQP3S/ARLxvYLw==MfSVoRMBY5YPAS7G6GHoUgQ==MGPU5jjIaHkaRKX8C3kkMnQ==MIHVTOfiPjiApkuVTAy5tUQ==MA01MAXFaZXlwWtQiYJX/gQ==MIHVTOfiPjiBdVjgh3E3BnA==M62fqg0ULzCHdYnb/nZWVuA==Mar8S2755TvJQfgP5xQDS3w==Mar8S2755TvJuWufvyWrc3A==MuCn1c+URthfxdLMc8SGkaQ==MITRI40YYV+GS91vwl917Xg==MIHVTOfiPjiCOSYX/A2T6WQ==MdzYNAQlr+euS/Y9ybO65iA==M62fqg0ULzCHRHH7PGExzQg==M1sjInVV4W3xR3xjWZ3zIQw==MZoxLB8/grFpXEK4DxFhCPA==M2QK+kECMO8NKQs5Dd+QVVA==MvDUn0s29XUjuyR/zEsThmg==Muj0SFd6f5El/NSGsnmO+rA==Muj0SFd6f5Elso8PWZKMPmw==M5NUfRiMafJUgXTTfVq+ilg==MC2XGxp3Qfdt3Q7O2TNl2aA==M7ngPkFve+nlODa2xsaldQg==M62fqg0ULzCEmEX3XXsfo1w==MYdrmR2OKjPvhTqfXVsx6cw==M7ngPkFve+nkMeZisfYqzMA==MSaI+5sRTrKDyeoVH+okxCg==MYdrmR2OKjPvhTqfXVsx6cw==MYdrmR2OKjPvJ3e3MdSGi1w==MYdrmR2OKjPvr8LaEkun28A==MSdUkY538I3cKh6r8zfb65Q==My9CRZ7CAZd1q2biV1zzOkw==MQRFZxnqW/CCHSIQuFqYuiQ==McixN1Vg8iPf6/PPugMi4Xg==MfNr7Cr7tpARc+9zGdFyHhA==MVCYvExMOxmCE5Fups6CF7Q==M9ACJfZ1WrKX9pGVew82q9w==M0a4SYSnHBelm82hNw1Bmtg==MyV+lSkdGrtNeHgEiZ2YfJA==M62fqg0ULzCGEL5zRVIGcxQ==MXdsTaL08bIOYym+nU0Cdvg==MaM4+udcwyqji/JxmPT9a5Q==M/6mOx5s+m6WZg7ZwBscG7A==MUN8nf190iStvMSgFUD1lqg==MJmDbDgH3c8lGemujfCWMew==MKD5j57OsgDlS/sKeOi67kA==Mgq7OlkJ9RGS43gJgCDYrTQ==MzjG5oCzWdRLLixycbtLNpA==MDxS7hRagfuEQ09XE3bLjVw==MlXVdtUO6R/sqpek6wt5/VQ==MKwZkbQDO1cGnoY92znQyWg==Mhzg42y3pdfOiHngDPq0S8w==MU6syAiQXh2VXcAqGTUJM4g==MBKDytwdIFktXo+YzwTCKMg==MWROhhso/ucT0R5DxvFaLOw==MmjAprd6gc6BDlggGCUEmGw==MdxoJOFTge5RctMeJWOEqAw==MwajUDl4ORsGOwpmHYWBhQg==M+3xdGL/XJwkyiC56LWeujw==M+3xdGL/XJwkjGskB7eZnLA==MsnvtYpH7CdXfLCR+bT8mCg==Mefr5V2wcdwNXT261ewfFbQ==Mefr5V2wcdwOHRC3KD5XW7A==Mefr5V2wcdwNm1WW2koAp6w==MM+3JjZUUgCuu7uDvZftHvw==MM+3JjZUUgCv2zgJQNh2VNA==MrKqNr4ivBVxjNr+w3wZvdg==M77JpUt4orPhIFXaeLet2Tw==M0Y9Gbday8WAC+OCkK9uhfA==MBzLrtDOofuvAQ/QeLkYZag==MsMQUcOJfJKshDScQz+U9ig==MScmIybCjnM8UdrcAfpEaDA==MvnKDSA6btWK4LUVrWEN8rA==M6VuzMVQj2wYKp6Y5qkDXgA==MwlPAyM1cPsWWIaHdin2oXw==MT+/EIipXzyX6jQ/3c4ju6g==MyKDLzP38jsqTx+XrWwlkNg==M8a2iD2SQfPSnNBvfJPYamg==MQh0jF7dFzusAyQf2jSIRxA==MAtLOaPTRAu/1zXGfwJsp9w==MSuIL6b2kDPBeYa3F/Okojw==M2sWFDPEFNMWdU/BA/Bfjkg==M1ZjCTjEH1LBW8BpJhP+Lxw==M1ZjCTjEH1LAs44MbeW99YQ==MC5V+9dsvv6mnMHwKlMyyrg==MmQQORsnMiIXRXYgcG/DcCw==M2rGmmrPb/VOOeSkvsMIPzQ==M/DTJdsJVKioF01IZB3mwrA==MZIIylQHv7Q4uhaw+k6SMiQ==MJnoaufWi6PLG2FvVPdAfeQ==MJ6NcVdOHmJ0HsIqfI+oiUQ==MXzZE1vPEIM0ndgCA+ce2gQ==M+cg0RvLcJgu1JN5BHpt9yg==MXmJXJlTfZsGpESI6fYmxhQ==MVu8iAxwRoZI3BILmt8V2wg==Mvdy6NOsZVCCtm8ppYJcBdQ==MpOlLB/juGP7wVBoUWU820g==M1ZjCTjEH1LBlHrxxj9dJ1w==MCpXaxAJxrbQ7UZLlJT6lLg==MxmhnWt06OQiRri6iWzdpKw==Mk2EWalcYZRBvBLV8sUXWOg==MBZ9bQiUz9+Upe3KAkP+GLQ==MG/aoGHR+w9hOX6/y8uQE0A==M34k5nAg/9VHbo6GejzGnFg==M34k5nAg/9VH9vHa3xg7MOA==My1WaDSsrOah5ZsfBYQ3REg==MKM3Jp7Ajg5B+OmYoTPPHFQ==Mf7AXFmkI/Reevb6IExh8mA==MqfVRMGOs90tnrwbbsb9rIQ==MrX6KBMLmTmlf5w2LQ1E5VQ==M4JmXiS3Sutum+4XQn0PchQ==M8FLGE6gX7MjR57j7FUkBSw==MxYekc3lYV0SmPK7KeCMMSQ==MzAunqCaX9algLoDGkM8h6Q==MIttGqQqPwAa1pCyYZiBOgA==M+w88L3BBCjfk8FertRhvTw==M+w88L3BBCjd5tm3BdDDb7g==Mg6DMjozK5z3LMgiDfN20aw==MMz+e0vkp8AY98Qx1TgUcRA==MM/nfH923dzb4CuWGls9z7w==M+w88L3BBCjcHO4aFYhD65Q==MWVPHYkY9Y2S2jIC+73Q+6Q==M+w88L3BBCjcHO4aFYhD65Q==MqONWCzqDtsNIS+rNbwDm0A==MkIvggmqeaUnwWLEujLt7qw==MsbTIupB1ekDZAA4E4KCo3g==ME1tyyyWdT2daUcj+vRoUcQ==MdlOqLD7jr/qkR0Q6ANRGjA==MGMMl1llo2YF+bG3MDPsq0g==MGMMl1llo2YErG/mg0/nmvg==Mr5iIHU0hsO2S/6Hci+ZvTw==Mj3UH8gJoYLTt2DyQnKmmQA==M+4FegQo5JQjFUwjBnWOUvw==M+4FegQo5JQgv06PvNdhryw==M+4FegQo5JQgwdpR90AU4wA==MnFtIbW2e0uKFjNDTODcg0Q==M9pC7A5B8ofiAW2INVeGinA==MnFtIbW2e0uL6tiVgbNYvyQ==M/y7W8mJgqRuFbBbeJlHX8Q==MsX7GI45NcUVMfTxQZaUbSw==MsEc1yNiCkWqMmo0amxMRqg==M+7K93+IlilAGbsQEJvp/Mg==MX7LQJojo7kPHWKsWdyhTFw==M+7K93+IlilAUQIRS/WNapw==MngCMFMoDyBrv3M6jTZ0wjA==MDkeSUXiaZUGOyfrFAL4iIg==MAqzhfDGDw6pENEhcPULXoA==MCpXaxAJxrbTTwsjp06u2Qw==M7xERRAicR/h+RVOVPHq+2Q==MBZ9bQiUz9+VaRlyUKhw7iQ==MgwImz+PZsWNlr0iFi2ZJzQ==MIW08eqfUZ9ZN4Mo+04BenQ==MmddL9/WQtlLG748vn4Gu1Q==M1sjInVV4W3xW3DjaSkEObw==MIUC4N1hxXIhKqQQljy4LyQ==MC225Dzlz39BSPzXUh7OZbw==M56ryzcTXQPeQJQ/K3Pezfw==Mi2XiKHnFroLCHUUZrRqjcw==MkegvqQP2uGgwnoLk31CSNg==M9DmAxVob3BhM4OWkbR7yWg==MjCg/3zjlXF5uLuLcM+fHfw==Mi0RYszqXJNTAUAz164ONTQ==MYCwDUW1ZdKERgTh3tyJd+Q==MfRDimL2IKCRzv0Mr4GX78w==MZNfHnapzNaCecJ7HmZH4Ow==MJ4EU275UpyMejv/iFnwz8Q==M6BCm9QADMZxcjz3Ho6LpAQ==M6BCm9QADMZwWlp5t/J2JXQ==Mh9DsesWckLeERsIBd9D8MQ==MU1GclFGbsgq535qX+J2Plg==MQt/OnGJAjdUGkPUGy1Jdfw==M                        M                        M                        M                        M                        M                        M                        M";


        /// <summary>
        /// Read-only public view of Valids for the two static lookups above.
        /// </summary>
        public static string Valids1 { get { return Valids; } }
        #endregion

        #region SendInvoices
        /// <summary>
        /// Builds one InvoiceDto for each selected header row, sends each one separately through
        /// SendInvoices, and writes the returned Uid and ReferenceNumber back into that row. The
        /// return value counts invoices attempted, not invoices accepted: a row whose send returned
        /// errors or null still counts. Any exception stops the loop and returns 0, although rows
        /// already sent keep the IDs written into them.
        /// </summary>
        public int SendInvoicesByTable(AccWinData.dsTax dsoTax)
        {
            // Select("Selected") is a DataTable filter expression that keeps rows whose boolean
            // Selected column is true. Its length sizes the list and gives the early return of 0
            // when nothing is selected.
            int RSlt = dsoTax.FactorHeader.Select("Selected").Length;
            int RSlt2;
            if (RSlt <= 0)
                return 0;
            try
            {
                // The capacity is the selected count, but the list never holds more than one
                // invoice because it is cleared after each send. RSlt is reset so it can be reused
                // as the sent counter.
                List<InvoiceDto> FactorList = new List<InvoiceDto>(RSlt);
                RSlt = 0;
                foreach (AccWinData.dsTax.FactorHeaderRow HeaderRow in dsoTax.FactorHeader.Select("Selected"))
                {
                    // Repeats the filter's own test on the row before anything is built.
                    if (HeaderRow.Selected)
                    {
                        // Fills a null TaxStatus with an empty string, so reads of the typed
                        // TaxStatus property do not throw on DBNull.
                        if (HeaderRow.IsTaxStatusNull())
                            HeaderRow.TaxStatus = string.Empty;

                        // Example: Ins 1 with Inty 1 and Inp 1 sends Inty, Inp, Tob, Bid, Sbc,
                        // Bpc, Bbc, Setm and all totals, with Irtaxid, Crn and the Cdcn group
                        // null. Ins 3 with the same row sends only Taxid, Indatim, Inno, Irtaxid,
                        // Ins and Tins.
                        InsStatus InsStatu = (InsStatus)HeaderRow.Ins;
                        // Each field is chosen by three switches. Ins: a main invoice sends Inty
                        // and a null Irtaxid; modify, return and cancel send a null Inty and the
                        // row's Irtaxid, and drop Tob, Bid, Tinb, Sbc, Bpc and Bbc. Cancel also
                        // drops Inp, Setm and every total. Inp 7 drops Tob, Bid, Bpc, Bbc, Setm,
                        // Tprdis, Tdis and Tadis, and sends Cdcn, Cdcd, Tonw, Torv and Tocv
                        // instead; only Inp 4 sends Crn. Inty 1 is required for Tob, Bid, Bpc, Bbc
                        // and Setm, and Tinb needs more than ten characters.
                        InvoiceHeaderDto HeaderDto = new InvoiceHeaderDto { Taxid = HeaderRow.Taxid, Indatim = HeaderRow.Indatim, Inty = (InsStatu == InsStatus.InsModify || InsStatu == InsStatus.InsReturn || InsStatu == InsStatus.InsCancel ? null : HeaderRow.Inty as int?), Inno = HeaderRow.Inno, Irtaxid = (InsStatu == InsStatus.InsModify || InsStatu == InsStatus.InsReturn || InsStatu == InsStatus.InsCancel ? HeaderRow.Irtaxid : null), Inp = (InsStatu != InsStatus.InsCancel ? HeaderRow.Inp as int? : null), Ins = HeaderRow.Ins, Tins = HeaderRow.Tins, Tob = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? (HeaderRow.Inty != 1 ? null : HeaderRow.Tob as int?) : null), Bid = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? (HeaderRow.Inty != 1 ? null : HeaderRow.Bid) : null), Tinb = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel && HeaderRow.Tinb.Length > 10 ? HeaderRow.Tinb : null),
                            Sbc = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel ? HeaderRow.Sbc : null),
                            Bpc = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? (HeaderRow.Inty != 1 ? null : HeaderRow.Bpc) : null),
                            Bbc = (InsStatu != InsStatus.InsModify && InsStatu != InsStatus.InsReturn && InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? (HeaderRow.Inty != 1 ? null : HeaderRow.Bbc) : null),
                            Crn = (HeaderRow.Inp != 4 ? null : HeaderRow.Crn),
                            Tprdis = (InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? HeaderRow.TprdisTotalPrice as decimal? : null), Tdis = (InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? HeaderRow.TdisDiscont as decimal? : null), Tadis = (InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 ? HeaderRow.Tadis as decimal? : null), Tvam = (InsStatu != InsStatus.InsCancel ? HeaderRow.TvamMaliatAfzodeh as decimal? : null), Todam = (InsStatu != InsStatus.InsCancel ? HeaderRow.TodamSayerMaliat as decimal? : null), Tbill = (InsStatu != InsStatus.InsCancel ? HeaderRow.TbillPaid as decimal? : null), Setm = (InsStatu != InsStatus.InsCancel && HeaderRow.Inp != 7 && HeaderRow.Inty == 1 ? HeaderRow.Setm as int? : null), Cdcn = (HeaderRow.Inp != 7 ? null : HeaderRow.Cdcn), Cdcd = (HeaderRow.Inp != 7 ? null : HeaderRow.Cdcd as int?), Tonw = (HeaderRow.Inp != 7 ? null : HeaderRow.Tonw as decimal?), Torv = (HeaderRow.Inp != 7 ? null : HeaderRow.Torv as decimal?), Tocv = (HeaderRow.Inp != 7 ? null : HeaderRow.Tocv as decimal?) };
                        // Counts the body rows linked by HeaderID to size the list. The count is
                        // then reset and tallies rows as they are added, and the same filter
                        // string is built again for the loop.
                        int Count = dsoTax.FactorBody.Select("HeaderID=" + HeaderRow.ID.ToString()).Length;
                        List<InvoiceBodyDto> BodyDtos = new List<InvoiceBodyDto>(Count);
                        Count = 0;
                        // A cancellation is sent with an empty Body list; its line rows are not
                        // read at all.
                        if (HeaderRow.Ins != (int)InsStatus.InsCancel)
                            foreach (AccWinData.dsTax.FactorBodyRow FactorRow in dsoTax.FactorBody.Select("HeaderID=" + HeaderRow.ID.ToString()))
                            {
                                // Over-long text is cut in place on the FactorBodyRow itself (Sstt
                                // to 400 characters, Odt and Olt to 255), so the dataset keeps the
                                // shortened values after the send.
                                if (FactorRow.Sstt.Length > 400)
                                    FactorRow.Sstt = FactorRow.Sstt.Substring(0, 400);
                                if (FactorRow.Odt.Length > 255)
                                    FactorRow.Odt = FactorRow.Odt.Substring(0, 255);
                                if (FactorRow.Olt.Length > 255)
                                    FactorRow.Olt = FactorRow.Olt.Substring(0, 255);

                                // Line fields follow only the header's Inp. With Inp 7, Fee,
                                // Prdis, Dis and Adis are null and Cut, Exr, Nw, Ssrv and Sscv are
                                // sent; with any other Inp it is the reverse. Sstid, Sstt, Mu, Am,
                                // Vra, Vam and Tsstam are sent in every case.
                                InvoiceBodyDto BodyDto = new InvoiceBodyDto
                                {
                                    Sstid = FactorRow.Sstid,
                                    Sstt = FactorRow.Sstt,
                                    Mu = FactorRow.Mu,
                                    Am = FactorRow.Am,
                                    Fee = (HeaderRow.Inp != 7 ? FactorRow.Fee as decimal? : null),
                                    Cut = (HeaderRow.Inp != 7 ? null : FactorRow.Cut),
                                    Exr = (HeaderRow.Inp != 7 ? null : FactorRow.Exr as decimal?),
                                    Prdis = (HeaderRow.Inp != 7 ? FactorRow.Prdis as decimal? : null),
                                    Dis = (HeaderRow.Inp != 7 ? FactorRow.Dis as decimal? : null),
                                    Adis = (HeaderRow.Inp != 7 ? FactorRow.Adis as decimal? : null),
                                    Vra = FactorRow.Vra,
                                    Vam = FactorRow.Vam,
                                    Tsstam = FactorRow.Tsstam,
                                    Nw = (HeaderRow.Inp != 7 ? null : FactorRow.Nw as decimal?),
                                    Ssrv = (HeaderRow.Inp != 7 ? null : FactorRow.Ssrv as decimal?),
                                    Sscv = (HeaderRow.Inp != 7 ? null : FactorRow.Sscv as decimal?),
                                };
                                BodyDtos.Add(BodyDto);

                                Count++;
                            }

                        // The header and its lines become the only item of FactorList for this
                        // send.
                        FactorList.Add(new InvoiceDto() { Header = HeaderDto, Body = BodyDtos });
                        // Counted before the send, so the total includes invoices the service
                        // rejected.
                        RSlt++;
                        // One network round trip per invoice, each with its own server-information
                        // and token requests inside SendInvoices. A null reply means SendInvoices
                        // has already caught and shown an exception.
                        AsyncResponseModel Respond = SendInvoices(FactorList);
                        if (Respond != null)
                        {
                            // When the reply carries errors, only the error count and the first
                            // error's detail and code are shown. The row's UID and ReferenceNumber
                            // stay as they were.
                            if (Respond.Errors != null && Respond.Errors.Count > 0)
                                AzMsgBox.Show($" تعداد خطا: {Respond.Errors.Count}" + $"\n خطای اول: {Respond.Errors[0].Detail}({Respond.Errors[0].ErrorCode})");
                            else
                               if (Respond.Result != null && Respond.Result.Count > 0)
                            {
                                // Each PacketResponse in Result overwrites the row's UID and
                                // ReferenceNumber, so when several packets come back the last
                                // parseable one wins.
                                var E = Respond.Result.GetEnumerator();
                                while (E.MoveNext())
                                {
                                    if (E.Current != null)
                                    {
                                        PacketResponse x = E.Current;
                                        // A value that is not a valid GUID is reported in a
                                        // message box and leaves that column unchanged; the loop
                                        // continues.
                                        if (Guid.TryParse(x.Uid, out Guid guid))
                                            HeaderRow.UID = guid;
                                        else
                                            AzMsgBox.Show($"شناسه یکتا اشتباه است.\n\n{x.Uid}");

                                        if (Guid.TryParse(x.ReferenceNumber, out Guid guidR))
                                            HeaderRow.ReferenceNumber = guidR;
                                        else
                                            AzMsgBox.Show($"شناسه ارجاء اشتباه است.\n\n{x.ReferenceNumber}");
                                    }
                                    else
                                        AzMsgBox.Show("E.Current is NULL");
                                }
                            }
                        }
                        // Emptying the list keeps the next iteration from resending this invoice.
                        FactorList.Clear();
                    }


                }
                // Reached only when the loop finishes without an exception.
                RSlt2 = RSlt;

            }
            catch (Exception E)
            {
                // Hides the wait message in case one is still showing before the error box
                // appears.
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
                // Any exception reports 0 sent, even when earlier invoices in the loop went
                // through.
                RSlt2 = 0;
            }

            return RSlt2;
        }

        /// <summary>
        /// Returns the response body, or null when the HTTP response is null or any step throws.
        /// When a step throws, the error has already been shown to the user, so callers only need a
        /// null check.
        /// </summary>
        public AsyncResponseModel SendInvoices(List<InvoiceDto> invoices)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            { 
                // Server information is fetched before the token on every call, and every request
                // in this class asks for a fresh token rather than keeping one between calls.
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                HttpResponse<AsyncResponseModel> invoiceStatus = TaxApiService.Instance.TaxApis.SendInvoices(invoices);
            
                // Hidden before the null check, so neither return path leaves the wait message on
                // screen.
                WaitMessage.Hide();

                if (invoiceStatus != null)
                    return invoiceStatus.Body;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }
        #endregion

        /// <summary>
        /// Calls only GetServerInformation and requests no token. The result joins the model's own
        /// ToString, the public key count and the first key's text. A null model gives a fixed
        /// placeholder text, and an exception gives null after the error box.
        /// </summary>
        public string GET_SERVER_INFORMATION()
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                ServerInformationModel sim = TaxApiService.Instance.TaxApis.GetServerInformation();
                WaitMessage.Hide();
                if (sim != null)
                    return $"{sim.ToString()}"
                        + $"\nPublicKeys Count:{sim.PublicKeys.Count}\n"
                        + $"{sim.PublicKeys[0]?.ToString()}";
                return "خالی";
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }

        /// <summary>
        /// Works with the credentials given to Init in the constructor. Returns ExpiresIn, a dashed
        /// line, the token and another dashed line; a null model gives a fixed placeholder, and an
        /// exception gives null after the error box.
        /// </summary>
        public string GET_TOKEN(string TaxUID, string privateKey)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TokenModel tm = TaxApiService.Instance.TaxApis.RequestToken();
                WaitMessage.Hide();
                if (tm != null)
                    return $"{tm.ExpiresIn}" + "\n---------------------------------\n" + tm.Token + "\n---------------------------------\n";
                return "خالی";
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }

        #region InquiryByUidAndFiscalId

        /// <summary>
        /// Always returns a new dataset, never null. When the inquiry fails or finds nothing, DT
        /// stays null, AddTables copies nothing, and the Results table is left empty.
        /// InquiryByReferenceIds and InquiryByDate return null in that case instead.
        /// </summary>
        public AccWinData.dsTax InquiryByUidAndFiscalId(string uid, string FiscalId)
        {
            UidAndFiscalId U = new UidAndFiscalId(uid, FiscalId);
            InquiryResultModel R = InquiryByUidAndFiscalId(U);
            AccWinData.dsTax.ResultsDataTable DT = null;
            if (R != null)
                DT = ExtractInquiryResult(R);
            // AddTables copies DT's rows into this dataset's Results table, because DT belongs to
            // a different dsTax built by the parser.
            AccWinData.dsTax TaxDS = new AccWinData.dsTax();
            AddTables(ref TaxDS, ref DT);
            return TaxDS;
        }

        /// <summary>
        /// Wraps one pair in a list and returns its first result, or null when the service returns
        /// none.
        /// </summary>
        public InquiryResultModel InquiryByUidAndFiscalId(UidAndFiscalId uidAndFiscalId)
        {
            // An error inside InquiryByUidAndFiscalIds has already been shown there; here it only
            // shows up as null.
            List<InquiryResultModel> RSLT = InquiryByUidAndFiscalIds(new List<UidAndFiscalId>() { uidAndFiscalId });
            if (RSLT != null && RSLT.Count > 0)
                return RSLT[0];
            else
                return null;
        }

        /// <summary>
        /// Runs the handshake and then one inquiry for the whole list. Returns the service's list
        /// as it is, which may be empty, or null when the service returns null or a step throws.
        /// </summary>
        public List<InquiryResultModel> InquiryByUidAndFiscalIds(List<UidAndFiscalId> UidAndFiscalIds)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                List<InquiryResultModel> invoiceStatus = TaxApiService.Instance.TaxApis.InquiryByUidAndFiscalId(UidAndFiscalIds);

                WaitMessage.Hide();

                if (invoiceStatus != null)
                    return invoiceStatus;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }
        #endregion

        #region InquiryByReferenceId
        /// <summary>
        /// Wraps the single reference ID in a list. The result is null when nothing comes back, as
        /// well as after an error.
        /// </summary>
        public AccWinData.dsTax InquiryByReferenceId(string ReferenceId)
        {
            return InquiryByReferenceIds(new List<string>() { ReferenceId });
        }

        /// <summary>
        /// Returns null when the service returns null, returns an empty list, or throws, so a
        /// caller cannot tell "nothing found" from a failure by the return value. Otherwise it
        /// returns a new dataset whose Results table holds the rows extracted from every model.
        /// </summary>
        public AccWinData.dsTax InquiryByReferenceIds(List<string> ReferenceIds)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                List<InquiryResultModel> invoiceStatus = TaxApiService.Instance.TaxApis.InquiryByReferenceId(ReferenceIds);

                WaitMessage.Hide();
                AccWinData.dsTax DS = null;
                if (invoiceStatus != null && invoiceStatus.Count > 0)
                    DS = ExtractInquiryResult(invoiceStatus);
                return DS;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }

        /// <summary>
        /// Turns the text form of one inquiry result into Results rows by searching for fixed
        /// markers instead of parsing the structure. Four sections are tried in order: the error
        /// list, the warning list, a pending status, and then a fallback. The fallback runs only
        /// when the first three produced no rows, so the returned table always has at least one
        /// row.
        /// </summary>
        private AccWinData.dsTax.ResultsDataTable ExtractInquiryResult(string jSon)
        {
            // The full response text is logged before any parsing, so it is recorded even if a
            // later step throws.
            SecLog.SaveLog("TAXInquiryResult=" + jSon, SecLog.JournalSectioID.Tax, SecLog.JournalType.Info);
            AccWinData.dsTax DS = new AccWinData.dsTax();
            AccWinData.dsTax.ResultsDataTable RSLT = DS.Results;
            // Constraints are off so rows go in without the dataset's unique and foreign-key
            // checks, even when several carry Guid.Empty.
            DS.EnforceConstraints = false;
            DataTable DTEror = null;
            string Source = "\"error\":[{";
            // Index > 0 treats a marker at position 0 the same as a missing one. Every section
            // also needs a comma somewhere after its marker before the marker is used.
            int Index = jSon.IndexOf(Source);
            if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
            {
                // The marker is 10 characters long and ends with "[{", so Index + 10 - 2 points at
                // the opening bracket. The slice then runs to the first "}]" inclusive, giving a
                // JSON array that Json.NET reads into a DataTable with one column per property,
                // such as code and message.
                string subStr1 = jSon.Substring(Index + Source.Length - 2);
                Source = "}]";
                int Index1 = subStr1.IndexOf(Source);
                DTEror = JsonConvert.DeserializeObject<DataTable>(subStr1.Substring(0, Index1 + Source.Length));
                Guid ReferenceNumber = Guid.Empty;
                // Each scalar is the text between the end of its "Name =" marker and the first
                // comma after the marker. Example: in "ReferenceNumber = <36-character GUID>, Uid
                // = ..." the comma is 54 characters after the marker start, so Substring(Index +
                // 17, 54 - 17) gives a space followed by the 36 characters, which Guid.TryParse
                // accepts. A failed parse leaves Guid.Empty.
                Source = "ReferenceNumber =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out ReferenceNumber);
                Guid Uid = Guid.Empty;
                Source = "Uid =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out Uid);
                // Status is neither trimmed nor parsed, so it keeps the leading space and all text
                // up to the comma.
                string Status = string.Empty;
                Source = "Status =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Status = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);

                Guid idRef = Guid.Empty;
                // The JSON-style key is followed by a quoted value; Trim('"') strips the quotes
                // before parsing.
                Source = "\"confirmationReferenceId\":";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length).Trim('"'), out idRef);
                // Adds one Results row per error entry. All of them share the Uid,
                // ReferenceNumber, Status and confirmation ID found above, the type column gets
                // the error label, and the code and message come from the entry.
                foreach (DataRow R in DTEror.Rows)
                {
                    // Null messages become empty strings so the cast to string below does not
                    // throw. The warning block does the same.
                    if (R["message"] is DBNull)
                        R["message"] = string.Empty;
                    RSLT.AddResultsRow(Uid, ReferenceNumber, Status, idRef, "خطا", (string)R["code"], (string)R["message"], string.Empty, 0, "");
                }
                DTEror.Dispose();
            }
            // Repeats the error block's steps with the warning marker and the warning label, so a
            // result that has both lists produces rows of both kinds.
            Source = "\"warning\":[{";
            Index = jSon.IndexOf(Source);
            if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
            {
                string subStr1 = jSon.Substring(Index + Source.Length - 2);
                Source = "}]";
                int Index1 = subStr1.IndexOf(Source);
                DTEror = JsonConvert.DeserializeObject<DataTable>(subStr1.Substring(0, Index1 + Source.Length));
                Guid ReferenceNumber = Guid.Empty;
                Source = "ReferenceNumber =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out ReferenceNumber);
                Guid Uid = Guid.Empty;
                Source = "Uid =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out Uid);
                string Status = string.Empty;
                Source = "Status =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Status = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                Guid idRef = Guid.Empty;
                Source = "\"confirmationReferenceId\":";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length).Trim('"'), out idRef);
                foreach (DataRow R in DTEror.Rows)
                {
                    if (R["message"] is DBNull)
                        R["message"] = string.Empty;
                    RSLT.AddResultsRow(Uid, ReferenceNumber, Status, idRef, "تذکر", (string)R["code"], (string)R["message"], string.Empty, 0, "");
                }
                DTEror.Dispose();
            }
            // Only text containing the exact "Status = PENDING" marker enters here. It adds one
            // row in which Status also fills the type column and PacketType fills the code column,
            // with no message.
            Source = "Status = PENDING";
            Index = jSon.IndexOf(Source);
            if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
            {
                Guid ReferenceNumber = Guid.Empty;
                Source = "ReferenceNumber =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out ReferenceNumber);
                Guid Uid = Guid.Empty;
                Source = "Uid =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out Uid);
                string Status = string.Empty;
                Source = "Status =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Status = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                Guid idRef = Guid.Empty;
                Source = "\"confirmationReferenceId\":";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length).Trim('"'), out idRef);
                string PacketType = string.Empty;
                Source = "PacketType =";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                    PacketType = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                RSLT.AddResultsRow(Uid, ReferenceNumber, Status, idRef, Status, PacketType, string.Empty, string.Empty, 0, "");
            }
            // Reached only when no error, warning or pending row was added. Whether or not the "
            // Data = [{" marker is present, one row is added the same way, holding Guid.Empty and
            // empty strings wherever a marker is missing.
            if (RSLT.Rows.Count == 0)
            {
                Source = " Data = [{";
                Index = jSon.IndexOf(Source);
                if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                {
                    Guid ReferenceNumber = Guid.Empty;
                    Source = "ReferenceNumber =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out ReferenceNumber);
                    Guid Uid = Guid.Empty;
                    Source = "Uid =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out Uid);
                    string Status = string.Empty;
                    Source = "Status =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Status = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                    Guid idRef = Guid.Empty;
                    Source = "\"confirmationReferenceId\":";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length).Trim('"'), out idRef);
                    string PacketType = string.Empty;
                    Source = "PacketType =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        PacketType = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                    RSLT.AddResultsRow(Uid, ReferenceNumber, Status, idRef, Status, PacketType, string.Empty, string.Empty, 0, "");
                }
                else
                {
                    Guid ReferenceNumber = Guid.Empty;
                    Source = "ReferenceNumber =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out ReferenceNumber);
                    Guid Uid = Guid.Empty;
                    Source = "Uid =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length), out Uid);
                    string Status = string.Empty;
                    Source = "Status =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Status = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                    Guid idRef = Guid.Empty;
                    Source = "\"confirmationReferenceId\":";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        Guid.TryParse(jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length).Trim('"'), out idRef);
                    string PacketType = string.Empty;
                    Source = "PacketType =";
                    Index = jSon.IndexOf(Source);
                    if (Index > 0 && jSon.Substring(Index).IndexOf(",") > 0)
                        PacketType = jSon.Substring(Index + Source.Length, jSon.Substring(Index).IndexOf(",") - Source.Length);
                    RSLT.AddResultsRow(Uid, ReferenceNumber, Status, idRef, Status, PacketType, string.Empty, string.Empty, 0, "");
                }
            }

            // Only the table is returned; the dsTax that holds it is not.
            return RSLT;


        }

        /// <summary>
        /// Feeds the model's ToString output to the text parser. The parser depends on the exact
        /// layout ToString produces, including the spacing around "=" and the quoted JSON keys.
        /// </summary>
        private AccWinData.dsTax.ResultsDataTable ExtractInquiryResult(InquiryResultModel IRM)
        {
            return ExtractInquiryResult(IRM.ToString());
        }

        /// <summary>
        /// Copies each row into dsDest.Results and returns how many were copied, or 0 when dsSource
        /// is null. Constraints on the destination are switched off first, even when nothing is
        /// copied, so rows from several sources can build up. Neither ref parameter is reassigned.
        /// </summary>
        public static int AddTables(ref AccWinData.dsTax dsDest, ref AccWinData.dsTax.ResultsDataTable dsSource)
        {
            int RSlt = 0;
            dsDest.EnforceConstraints = false;
            if (dsSource == null)
                return RSlt;
            foreach (AccWinData.dsTax.ResultsRow R in dsSource)
            {
                // ItemArray gives the row's values, so the new rows do not depend on the source
                // table, which callers dispose afterwards.
                dsDest.Results.Rows.Add(R.ItemArray);
                RSlt++;
            }
            return RSlt;
        }

        /// <summary>
        /// Runs the text parser on each model and merges all the rows into one new dataset,
        /// disposing each temporary table right after its rows are copied. A null or empty list
        /// gives a dataset with an empty Results table.
        /// </summary>
        private AccWinData.dsTax ExtractInquiryResult(List<InquiryResultModel> IRMs)
        {
            AccWinData.dsTax DS = new AccWinData.dsTax();
            AccWinData.dsTax.ResultsDataTable DT = null;
            DS.EnforceConstraints = false;
            if (IRMs != null && IRMs.Count > 0)
            {

                foreach (InquiryResultModel inquiryResultModel in IRMs)
                {
                    DT = ExtractInquiryResult(inquiryResultModel);
                    AddTables(ref DS, ref DT);
                    DT.Dispose();
                    DT = null;
                }
            }
            return DS;
        }
        #endregion

        #region InquiryByTime

        /// <summary>
        /// Returns null when the inquiry fails or returns nothing; otherwise the merged dataset.
        /// </summary>
        public AccWinData.dsTax InquiryByDate(string StartDate)
        {
            List<InquiryResultModel> RSLT = InquiryByTime(StartDate);
            AccWinData.dsTax DS = null;
            if (RSLT != null && RSLT.Count > 0)
                DS = ExtractInquiryResult(RSLT);
            return DS;
        }


        /// <summary>
        /// StartDate goes to the library unchanged, with no format check here. Returns the service
        /// list as it is, or null on a null reply or an exception.
        /// </summary>
        public List<InquiryResultModel> InquiryByTime(string StartDate)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                List<InquiryResultModel> invoiceStatus = TaxApiService.Instance.TaxApis.InquiryByTime(StartDate);

                WaitMessage.Hide();

                if (invoiceStatus != null)
                    return invoiceStatus;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }
        #endregion

        #region InquiryByTimeRange

        /// <summary>
        /// This handshake runs outside any try block, so an exception from it reaches the caller
        /// without the error box. InquiryByTimeRange then repeats the handshake inside its own try.
        /// </summary>
        public AccWinData.dsTax InquiryByDateRange(string StartDate, string EndDate)
        {
            TaxApiService.Instance.TaxApis.GetServerInformation();
            TaxApiService.Instance.TaxApis.RequestToken();
            return InquiryByTimeRange(StartDate, EndDate);
        }
        /// <summary>
        /// Returns null on a null or empty list or on an exception; otherwise one dataset merging
        /// the rows of every result.
        /// </summary>
        public AccWinData.dsTax InquiryByTimeRange(string StartDate, string EndDate)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                List<InquiryResultModel> invoiceStatus = TaxApiService.Instance.TaxApis.InquiryByTimeRange(StartDate, EndDate);

                WaitMessage.Hide();
                AccWinData.dsTax DS = null;
                if (invoiceStatus != null && invoiceStatus.Count > 0)
                    DS = ExtractInquiryResult(invoiceStatus);
                return DS;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return null;
        }
        #endregion

        #region GetFiscalInformation
        /// <summary>
        /// Returns three lines: an active or inactive label chosen only by whether FiscalStatus
        /// equals Active, then the economic code, then the trade name. A null model gives a fixed
        /// unexpected-state text, and an exception gives an empty string after the error box.
        /// </summary>
        public string GetFiscalInformation(string FiscalID)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                FiscalInformationModel FiscalInfo = TaxApiService.Instance.TaxApis.GetFiscalInformation(FiscalID);

                WaitMessage.Hide();
                string RSLT;
                if (FiscalInfo == null)
                    RSLT = "وضعیت پیش بینی نشده";
                else
                {
                    RSLT = FiscalInfo.FiscalStatus == FiscalStatus.Active ? "فعال" : "غیرفعال";
                    RSLT += "\n" + FiscalInfo.EconomicCode;
                    RSLT += "\n" + FiscalInfo.NameTrade;
                }

                return RSLT;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return string.Empty;
        }
        #endregion

        /// <summary>
        /// A 10-character code is tried with the suffixes 0001 up to CodeAdd - 1, and the trade
        /// names found are joined with "X\n"; any other length is looked up once as given. Example:
        /// CodeAdd 5 tries 0001 to 0004, while CodeAdd 1 or less tries none and returns an empty
        /// string. Exceptions are swallowed without a message and give an empty string.
        /// </summary>
        public string GetEconomicCodeName(string EconomicCode, int CodeAdd)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", EconomicCode);
            // The code is trimmed and converted before the try block, so an exception here reaches
            // the caller instead of being caught.
            EconomicCode = Language.ReversNumFromStandardText(EconomicCode.Trim());
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                int NoData = 0;
                string RSLT = string.Empty;
                if (EconomicCode.Trim().Length == 10)
                {
                    for (int Index = 1; Index < CodeAdd; Index++)
                    {
                        EconomicCodeModel Taxpayer = TaxApiService.Instance.TaxApis.GetEconomicCodeInformation(EconomicCode.Trim() + Index.ToString("0000"));
                        // A miss before any hit puts the no-data text into RSLT, and later hits
                        // are appended after it. More than ten misses in a row end the loop: the
                        // eleventh consecutive null breaks, and each hit resets the count.
                        if (Taxpayer == null)
                        {
                            if (RSLT == string.Empty)
                                RSLT = "اطلاعاتی از سامانه مودیان ارسال نشد.";
                            ++NoData;
                            if (NoData > 10)
                                break;
                            else
                                continue;
                        }
                        NoData = 0;
                        if (RSLT == string.Empty)
                            RSLT = Taxpayer.NameTrade;
                        else RSLT += "X\n" + Taxpayer.NameTrade;
                    }
                }
                else
                {
                    EconomicCodeModel Taxpayer = TaxApiService.Instance.TaxApis.GetEconomicCodeInformation(EconomicCode.Trim());
                    if (Taxpayer == null)
                        RSLT = "اطلاعاتی از سامانه مودیان ارسال نشد.";
                    else
                        RSLT = Taxpayer.NameTrade;
                }
                WaitMessage.Hide();
                return RSLT;
            }
            catch (Exception)
            {
                WaitMessage.Hide();
            }
            return string.Empty;
        }

        /// <summary>
        /// A 10-character code is completed with the suffix 0001 before the lookup; other lengths
        /// are sent trimmed as given. With asJacson the model's ToString is returned and the ref
        /// parameters are left alone. Otherwise the result is labelled text with each value wrapped
        /// in &lt;BLU&gt; tags, and PostalCode and Address receive the model's values, which may be
        /// null. A null model or an exception also leaves the ref parameters as they were.
        /// </summary>
        public string GetEconomicCodeInformation(string EconomicCode, ref string PostalCode, ref string Address, bool asJacson = false)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                if (EconomicCode.Trim().Length == 10)
                    EconomicCode = EconomicCode.Trim() + "0001";
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                EconomicCodeModel Taxpayer = TaxApiService.Instance.TaxApis.GetEconomicCodeInformation(EconomicCode.Trim());
                WaitMessage.Hide();

                if (Taxpayer == null)
                    return "اطلاعاتی از سامانه مودیان ارسال نشد.\n\nدر صورتی‌که خطای با متن انگلیسی دریافت نکردید، این وضعیت معمولا به معنی عدم ثبت نام شناسه استعلام شده در سامانه مودیان است.";

                if (asJacson)
                    return Taxpayer.ToString();

                string Info = "اطلاعات دریافتی از سامانه مودیان:\n";

                Info += "\nوضعیت: <BLU> " + Taxpayer.TaxpayerStatus + "</BLU>";
                if (Taxpayer.TaxpayerType != null)
                    Info += "\nنـــوع: <BLU> " + Taxpayer.TaxpayerType + "</BLU>";
                Info += "\nنــــام: <BLU> " + Taxpayer.NameTrade + "</BLU>";
                if (Taxpayer.PostalcodeTaxpayer != null)
                    Info += "\nکد پستی:<BLU> " + Taxpayer.PostalcodeTaxpayer + "</BLU>";
                if (Taxpayer.AddressTaxpayer != null)
                    Info += "\nآدرس:<BLU> " + Taxpayer.AddressTaxpayer + "</BLU>";

                PostalCode = Taxpayer.PostalcodeTaxpayer;
                Address = Taxpayer.AddressTaxpayer;

                return Info;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return string.Empty;

        }

        /// <summary>
        /// Converts both inputs and uses NationalID when the economic code has fewer than 10
        /// characters. A 10-character base is tried with the suffixes 0001 to NationIDCount - 1,
        /// using the same eleven-consecutive-miss cutoff as GetEconomicCodeName; any other length
        /// is looked up once as it is. ResEconomicCode gets the full code when exactly one try
        /// hits, a list of tab-separated code, name and status lines when several hit, and the code
        /// itself after a successful single lookup.
        /// </summary>
        public string GetEconomicCodeInformation(int NationIDCount, string EconomicCode, string NationalID, ref string ResEconomicCode)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                TaxApiService.Instance.TaxApis.GetServerInformation();
                TaxApiService.Instance.TaxApis.RequestToken();
                EconomicCode = Language.ReversNumFromStandardText(EconomicCode.Trim());
                NationalID = Language.ReversNumFromStandardText(NationalID.Trim());
                // Example: an economic code of "123" with a 10-digit national ID makes the
                // national ID the base for the suffix loop, while an 11-character economic code is
                // kept and looked up once.
                if (EconomicCode.Length < 10)
                    EconomicCode = NationalID;
                if (EconomicCode.Length == 10)
                {
                    string Rslt = string.Empty; int CountSucc = 0; string Rslt2 = string.Empty; int NoData = 0;
                    for (int Index = 1; Index < NationIDCount; ++Index)
                    {

                        EconomicCodeModel Taxpayer = TaxApiService.Instance.TaxApis.GetEconomicCodeInformation(EconomicCode + Index.ToString("0000"));
                        if (Taxpayer == null)
                        {
                            if (Rslt == string.Empty)
                                Rslt = "اطلاعاتی از سامانه مودیان ارسال نشد.\n\nدر صورتی‌که خطای با متن انگلیسی دریافت نکردید، این وضعیت معمولا به معنی عدم ثبت نام شناسه استعلام شده در سامانه مودیان است.";
                            ++NoData;
                            if (NoData > 10)
                                break;
                            else
                                continue;

                        }
                        NoData = 0;
                        // The heading is added once, before the first hit. If a miss came first,
                        // hits are appended after the no-data text instead.
                        if (Rslt == string.Empty)
                            Rslt += "اطلاعات دریافتی از سامانه مودیان:\n";

                        Rslt += "\nوضعیت: <BLU> " + Taxpayer.TaxpayerStatus + "</BLU>";
                        if (Taxpayer.TaxpayerType != null)
                            Rslt += "\nنـــوع: <BLU> " + Taxpayer.TaxpayerType + "</BLU>";
                        Rslt += "\nنــــام: <BLU> " + Taxpayer.NameTrade + "</BLU>";
                        if (Taxpayer.PostalcodeTaxpayer != null)
                            Rslt += "\nکد پستی:<BLU> " + Taxpayer.PostalcodeTaxpayer + "</BLU>";
                        if (Taxpayer.AddressTaxpayer != null)
                            Rslt += "\nآدرس:<BLU> " + Taxpayer.AddressTaxpayer + "</BLU>";
                        // Each block ends with the full code that was tried, the base followed by
                        // the four-digit suffix, for example the base plus 0003 on the third try.
                        Rslt += "\nکد اقتصادی:<BLU> " + EconomicCode + Index.ToString("0000") + "</BLU>";
                        Rslt += "\n";
                        // Only the first hit fills ResEconomicCode here. Rslt2 gets a line for
                        // every hit so it can replace that value below.
                        if (CountSucc == 0)
                        {
                            ResEconomicCode = EconomicCode + Index.ToString("0000");
                        }
                        CountSucc++;
                        Rslt2 += EconomicCode + Index.ToString("0000") + "\t" + Taxpayer.NameTrade + "\t" + Taxpayer.TaxpayerStatus + "\n";

                    }
                    WaitMessage.Hide();
                    // With two or more hits the caller gets the tab-separated list instead of a
                    // single code and has to choose among them.
                    if (CountSucc > 1)
                        ResEconomicCode = Rslt2;
                    return Rslt;
                }
                // Every length other than 10 (after the national ID fallback) ends up here,
                // including a short code when NationalID was short as well.
                EconomicCodeModel TaxpayerInfo = TaxApiService.Instance.TaxApis.GetEconomicCodeInformation(EconomicCode.Trim());
                WaitMessage.Hide();
                if (TaxpayerInfo == null)
                    return "اطلاعاتی از سامانه مودیان ارسال نشد.\n\nدر صورتی‌که خطای با متن انگلیسی دریافت نکردید، این وضعیت معمولا به معنی عدم ثبت نام شناسه استعلام شده در سامانه مودیان است.";
                else ResEconomicCode = EconomicCode;

                string Info = "اطلاعات دریافتی از سامانه مودیان:\n";

                Info += "\nوضعیت: <BLU> " + TaxpayerInfo.TaxpayerStatus + "</BLU>";
                if (TaxpayerInfo.TaxpayerType != null)
                    Info += "\nنـــوع: <BLU> " + TaxpayerInfo.TaxpayerType + "</BLU>";
                Info += "\nنــــام: <BLU> " + TaxpayerInfo.NameTrade + "</BLU>";
                if (TaxpayerInfo.PostalcodeTaxpayer != null)
                    Info += "\nکد پستی:<BLU> " + TaxpayerInfo.PostalcodeTaxpayer + "</BLU>";
                if (TaxpayerInfo.AddressTaxpayer != null)
                    Info += "\nآدرس:<BLU> " + TaxpayerInfo.AddressTaxpayer + "</BLU>";
                return Info;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return string.Empty;
        }
        /// <summary>
        /// Unlike most calls here, no GetServerInformation or RequestToken comes before the
        /// request. Page and Size go into a SearchDto unchanged, and the model's ToString is
        /// returned, or an empty string on null or after an exception.
        /// </summary>
        public string GetServiceStuffList(int Page, int Size)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                SearchDto dto = new SearchDto(Page, Size);
                SearchResultModel<ServiceStuffModel> StuffList = TaxApiService.Instance.TaxApis.GetServiceStuffList(dto);
                WaitMessage.Hide();
                if (StuffList != null)
                    return StuffList.ToString();
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return string.Empty;
        }

        /// <summary>
        /// Delegates to the library's TaxIdGenerator with the MemodyID argument rather than the
        /// TaxUID property, and makes no handshake calls first. Returns the generated ID, or an
        /// empty string after an exception.
        /// </summary>
        public string GenerateTaxId(string MemodyID, int FactorID, DateTime FactorDate)
        {
            WaitMessage.Show("در حال ارتباط با سامانه مودیان...", "");
            try
            {
                string TaxId = TaxApiService.Instance.TaxIdGenerator.GenerateTaxId(MemodyID, FactorID, FactorDate);
                WaitMessage.Hide();
                return TaxId;
            }
            catch (Exception E)
            {
                WaitMessage.Hide();
                azExceptionShow.Show(ref E, SubSysTitle, ConnectionErrMsg + E.Message);
            }
            return string.Empty;
        }
    }
}
