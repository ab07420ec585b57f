// Stands in for the national tax web service itself (the server side that the SDK talks to): a small
// local tax service run in process. It issues tokens, keeps every invoice that is sent, checks the fields
// of each one, gives each accepted invoice a UID and a reference number (GUIDs) and answers inquiries from
// what it keeps. Its state lives in memory and, so that another run of the program finds it, in JSON files
// in a folder: the TAXSERVICE_DIR environment variable, else the TaxServiceFolder application setting, else
// %TEMP%/taxservice. invoices.json holds what was sent; registry.json (made empty when missing) holds the
// fiscal memories, taxpayers and goods/services catalogue that the look-ups answer from:
//   { "FiscalMemories": [ { "FiscalId", "EconomicCode", "NameTrade", "FiscalStatus": 1 (Active) or 0 } ],
//     "Taxpayers": [ { "EconomicCode", "NationalId", "NameTrade", "TaxpayerStatus", "TaxpayerType",
//                      "PostalcodeTaxpayer", "AddressTaxpayer" } ],
//     "ServiceStuff": [ { "Id" (13 digits), "Description", "Vat" } ] }
// When ServiceStuff lists any entry, an invoice line's Sstid must be one of them.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Newtonsoft.Json;
using TaxCollectData.Library.Business;
using TaxCollectData.Library.Dto;
using TaxCollectData.Library.Dto.Content;
using TaxCollectData.Library.Enums;

namespace TaxCollectData.Library.Service
{
    /// <summary>A refusal of the tax service (what would be an HTTP error), with its code.</summary>
    public class TaxServiceException : Exception
    {
        public TaxServiceException(string code, string message) : base($"{message} ({code})")
        {
        }
    }

    internal sealed class LocalTaxService
    {
        internal const string FolderVariable = "TAXSERVICE_DIR";
        internal const string FolderSetting = "TaxServiceFolder";
        internal const string PacketType = "INVOICE";
        internal const string Success = "SUCCESS";
        internal const string Failed = "FAILED";
        internal const string NotFound = "NOT_FOUND";

        private static readonly TimeSpan TokenLifetime = TimeSpan.FromHours(1);
        private static readonly DateTime Epoch = new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc);
        private static readonly Lazy<LocalTaxService> SharedService = new Lazy<LocalTaxService>(() => new LocalTaxService(FindFolder()));
        private static readonly Regex SstidPattern = new Regex(@"^\d{13}$");
        private static readonly JsonSerializerSettings FileSettings = new JsonSerializerSettings { Formatting = Formatting.Indented, NullValueHandling = NullValueHandling.Ignore };

        private readonly object _sync = new object();
        private readonly Dictionary<string, IssuedToken> _tokens = new Dictionary<string, IssuedToken>();
        private StoreData _store = new StoreData();
        private KeyModel _serverKey;

        internal static LocalTaxService Shared => SharedService.Value;

        internal LocalTaxService(string folder)
        {
            Folder = folder;
            Directory.CreateDirectory(folder);
        }

        internal string Folder { get; }

        private string StorePath => Path.Combine(Folder, "invoices.json");
        private string RegistryPath => Path.Combine(Folder, "registry.json");

        private static string FindFolder()
        {
            string folder = Environment.GetEnvironmentVariable(FolderVariable);
            if (string.IsNullOrWhiteSpace(folder))
                folder = ConfigurationManager.AppSettings[FolderSetting];
            if (string.IsNullOrWhiteSpace(folder))
                folder = Path.Combine(Path.GetTempPath(), "taxservice");
            return folder;
        }

        #region Server information and tokens

        internal ServerInformationModel GetServerInformation()
        {
            lock (_sync)
            {
                if (_serverKey == null)
                    _serverKey = LoadServerKey();
                return new ServerInformationModel { ServerTime = ToMilliseconds(DateTime.UtcNow), PublicKeys = new List<KeyModel> { _serverKey } };
            }
        }

        /// <summary>The service's own RSA key pair, made once and kept in the folder; only its public half is handed out.</summary>
        private KeyModel LoadServerKey()
        {
            string path = Path.Combine(Folder, "server-key.xml");
            using (var rsa = new RSACryptoServiceProvider(2048))
            {
                if (File.Exists(path))
                    rsa.FromXmlString(File.ReadAllText(path));
                else
                    File.WriteAllText(path, rsa.ToXmlString(true));
                RSAParameters publicPart = rsa.ExportParameters(false);
                using (var sha = SHA256.Create())
                {
                    string id = BitConverter.ToString(sha.ComputeHash(publicPart.Modulus), 0, 8).Replace("-", "").ToLowerInvariant();
                    return new KeyModel { Id = id, Algorithm = "RSA", Purpose = 1, Key = Convert.ToBase64String(publicPart.Modulus) };
                }
            }
        }

        /// <summary>
        /// The private key is only checked for being present. Nothing is signed with it or verified
        /// against it. The real service gives a token only to a request whose signature matches the
        /// key it has on record for that fiscal memory.
        /// </summary>
        internal TokenModel IssueToken(string clientId, string privateKey)
        {
            if (string.IsNullOrWhiteSpace(clientId))
                throw new TaxServiceException("401", "شناسه حافظه مالیاتی برای گرفتن توکن داده نشده است.");
            if (string.IsNullOrWhiteSpace(privateKey))
                throw new TaxServiceException("401", "کلید خصوصی برای امضای درخواست توکن داده نشده است.");
            byte[] random = new byte[32];
            using (var generator = RandomNumberGenerator.Create())
                generator.GetBytes(random);
            string token = Convert.ToBase64String(random).TrimEnd('=').Replace('+', '-').Replace('/', '_');
            DateTime expires = DateTime.UtcNow + TokenLifetime;
            lock (_sync)
            {
                foreach (string old in _tokens.Where(t => t.Value.Expires <= DateTime.UtcNow).Select(t => t.Key).ToList())
                    _tokens.Remove(old);
                _tokens[token] = new IssuedToken { ClientId = clientId.Trim().ToUpperInvariant(), Expires = expires };
            }
            return new TokenModel { Token = token, ExpiresIn = ToMilliseconds(expires) };
        }

        /// <summary>The fiscal memory ID a valid token was issued to.</summary>
        private string ClientOf(string token)
        {
            if (string.IsNullOrEmpty(token))
                throw new TaxServiceException("401", "درخواست بدون توکن است؛ ابتدا توکن گرفته شود.");
            lock (_sync)
            {
                if (!_tokens.TryGetValue(token, out IssuedToken issued))
                    throw new TaxServiceException("401", "توکن شناخته نشد.");
                if (issued.Expires <= DateTime.UtcNow)
                    throw new TaxServiceException("401", "توکن منقضی شده است.");
                return issued.ClientId;
            }
        }

        #endregion

        #region Receiving invoices

        /// <summary>
        /// Invoices arrive here as plain objects, and nothing is decrypted or signature-checked
        /// before they are checked and stored. The real service takes invoice packets that the
        /// taxpayer has signed and encrypted with the public key it hands out in its server
        /// information.
        /// </summary>
        internal AsyncResponseModel ReceiveInvoices(string token, List<InvoiceDto> invoices)
        {
            string client = ClientOf(token);
            var response = new AsyncResponseModel { Timestamp = ToMilliseconds(DateTime.UtcNow) };
            UseStore(store =>
            {
                List<ServiceStuffModel> catalogue = LoadRegistry().ServiceStuff;
                var taxidsInRequest = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
                foreach (InvoiceDto invoice in invoices)
                {
                    List<ErrorModel> refusal = CheckPacket(invoice, taxidsInRequest);
                    if (refusal.Count > 0)
                    {
                        response.Errors.AddRange(refusal);
                        store.Rejected.Add(new RejectedPacket { FiscalId = client, Received = DateTime.Now, Invoice = invoice, Errors = refusal });
                        continue;
                    }
                    var packet = new StoredPacket
                    {
                        Uid = Guid.NewGuid().ToString(),
                        ReferenceNumber = Guid.NewGuid().ToString(),
                        FiscalId = client,
                        PacketType = PacketType,
                        Received = DateTime.Now,
                        Invoice = invoice,
                    };
                    // Each taken invoice is checked here, within the same call that receives it,
                    // so an inquiry right after sending already finds SUCCESS or FAILED. The real
                    // service checks invoices later and answers inquiries with a pending state
                    // until it has done so.
                    CheckInvoice(packet, store, catalogue);
                    store.Packets.Add(packet);
                    response.Result.Add(new PacketResponse { Uid = packet.Uid, PacketType = packet.PacketType, ReferenceNumber = packet.ReferenceNumber });
                }
                return true;
            }, save: true);
            return response;
        }

        /// <summary>What keeps a packet from being taken at all: it is refused with these errors and gets no UID.</summary>
        private static List<ErrorModel> CheckPacket(InvoiceDto invoice, HashSet<string> taxidsInRequest)
        {
            var errors = new List<ErrorModel>();
            if (invoice?.Header == null)
                errors.Add(new ErrorModel { ErrorCode = "PKT-01", Detail = "صورتحساب بدون سرآیند ارسال شده است." });
            else if (string.IsNullOrWhiteSpace(invoice.Header.Taxid))
                errors.Add(new ErrorModel { ErrorCode = "PKT-02", Detail = $"شماره منحصر به فرد مالیاتی (Taxid) صورتحساب {invoice.Header.Inno} خالی است." });
            else if (!taxidsInRequest.Add(invoice.Header.Taxid.Trim()))
                errors.Add(new ErrorModel { ErrorCode = "PKT-03", Detail = $"شماره منحصر به فرد مالیاتی {invoice.Header.Taxid} در یک درخواست دو بار آمده است." });
            return errors;
        }

        /// <summary>
        /// Checks a taken invoice against the fields and against what the service already keeps, and
        /// sets its status: FAILED with the errors found, else SUCCESS (warnings do not fail it).
        /// </summary>
        private static void CheckInvoice(StoredPacket packet, StoreData store, List<ServiceStuffModel> catalogue)
        {
            InvoiceHeaderDto header = packet.Invoice.Header;
            List<InvoiceBodyDto> body = packet.Invoice.Body ?? new List<InvoiceBodyDto>();
            var errors = new List<InquiryMessageModel>();
            var warnings = new List<InquiryMessageModel>();
            void Error(string code, string message) => errors.Add(new InquiryMessageModel { Code = code, Message = message, ErrorType = "ERROR" });
            void Warning(string code, string message) => warnings.Add(new InquiryMessageModel { Code = code, Message = message, ErrorType = "WARNING" });

            string taxid = header.Taxid.Trim();
            bool taxidRead = TaxIdGenerator.TryRead(taxid, packet.FiscalId, out DateTime taxidDate, out _);
            if (!taxid.StartsWith(packet.FiscalId, StringComparison.OrdinalIgnoreCase))
                Error("HDR-01", $"شماره منحصر به فرد مالیاتی {taxid} از آن حافظه مالیاتی {packet.FiscalId} نیست.");
            else if (!taxidRead)
                Error("HDR-02", $"شماره منحصر به فرد مالیاتی {taxid} درست ساخته نشده است (طول، بخش‌ها یا رقم کنترل).");
            if (store.Packets.Any(p => p.Status == Success && string.Equals(p.Invoice.Header.Taxid?.Trim(), taxid, StringComparison.OrdinalIgnoreCase)))
                Error("HDR-12", $"صورتحسابی با شماره منحصر به فرد مالیاتی {taxid} پیش از این ثبت شده است.");

            DateTime? issued = null;
            if (header.Indatim == null || header.Indatim <= 0)
                Error("HDR-03", "تاریخ و زمان صدور صورتحساب (Indatim) خالی است.");
            else
            {
                issued = Epoch.AddMilliseconds(header.Indatim.Value);
                if (issued > DateTime.UtcNow.AddDays(1))
                    Error("HDR-03", $"تاریخ صدور صورتحساب ({issued:yyyy-MM-dd}) در آینده است.");
                else if (taxidRead && Math.Abs((issued.Value.Date - taxidDate).TotalDays) > 1)
                    Warning("WRN-05", $"تاریخ درون شماره منحصر به فرد مالیاتی ({taxidDate:yyyy-MM-dd}) با تاریخ صدور ({issued:yyyy-MM-dd}) نمی‌خواند.");
            }
            if (string.IsNullOrWhiteSpace(header.Inno))
                Error("HDR-04", "سریال صورتحساب (Inno) خالی است.");
            if (string.IsNullOrWhiteSpace(header.Tins))
                Error("HDR-06", "شماره اقتصادی فروشنده (Tins) خالی است.");

            int ins = header.Ins ?? 0;
            if (ins < 1 || ins > 4)
                Error("HDR-05", $"موضوع صورتحساب (Ins) باید 1 تا 4 باشد: {header.Ins}.");
            if (ins == 1 && (header.Inty == null || header.Inty < 1 || header.Inty > 3))
                Error("HDR-07", $"نوع صورتحساب (Inty) باید 1، 2 یا 3 باشد: {header.Inty}.");
            if (ins != 3 && (header.Inp == null || header.Inp < 1))
                Error("HDR-08", "الگوی صورتحساب (Inp) خالی است.");

            StoredPacket referenced = null;
            if (ins >= 2 && ins <= 4)
            {
                if (string.IsNullOrWhiteSpace(header.Irtaxid))
                    Error("HDR-09", "شماره منحصر به فرد مالیاتی صورتحساب مرجع (Irtaxid) خالی است.");
                else
                {
                    referenced = store.Packets.LastOrDefault(p => p.Status == Success && p.FiscalId == packet.FiscalId
                        && string.Equals(p.Invoice.Header.Taxid?.Trim(), header.Irtaxid.Trim(), StringComparison.OrdinalIgnoreCase));
                    if (referenced == null)
                        Error("HDR-10", $"صورتحساب مرجع {header.Irtaxid} در سامانه ثبت موفق ندارد.");
                    else if (referenced.Cancelled)
                        Error("HDR-11", $"صورتحساب مرجع {header.Irtaxid} پیش از این ابطال شده است.");
                }
            }
            if (header.Inp == 7 && (string.IsNullOrWhiteSpace(header.Cdcn) || header.Cdcd == null))
                Error("HDR-13", "شماره و تاریخ کوتاژ اظهارنامه گمرکی (Cdcn، Cdcd) برای صورتحساب صادراتی لازم است.");

            if (ins != 3)
            {
                if (body.Count == 0)
                    Error("BDY-01", "صورتحساب هیچ ردیف کالا یا خدماتی ندارد.");
                for (int i = 0; i < body.Count; i++)
                {
                    InvoiceBodyDto line = body[i];
                    string row = $"ردیف {i + 1}: ";
                    if (line == null)
                    {
                        Error("BDY-02", row + "ردیف خالی است.");
                        continue;
                    }
                    if (string.IsNullOrWhiteSpace(line.Sstid))
                        Error("BDY-02", row + "شناسه کالا/خدمت (Sstid) خالی است.");
                    else if (!SstidPattern.IsMatch(line.Sstid.Trim()))
                        Error("BDY-03", row + $"شناسه کالا/خدمت {line.Sstid} باید 13 رقم باشد.");
                    else if (catalogue.Count > 0 && !catalogue.Any(s => s.Id == line.Sstid.Trim()))
                        Error("BDY-04", row + $"شناسه کالا/خدمت {line.Sstid} در فهرست کالا و خدمات نیست.");
                    if (line.Am == null || line.Am <= 0)
                        Error("BDY-05", row + "تعداد/مقدار (Am) باید بیش از صفر باشد.");
                    if (header.Inp != 7 && (line.Fee == null || line.Fee < 0))
                        Error("BDY-06", row + "مبلغ واحد (Fee) خالی یا منفی است.");
                    if (line.Vra == null || line.Vra < 0 || line.Vra > 100)
                        Error("BDY-07", row + $"نرخ مالیات بر ارزش افزوده (Vra) باید 0 تا 100 باشد: {line.Vra}.");

                    if (header.Inp != 7 && line.Am != null && line.Fee != null && line.Prdis != null && Differs(line.Prdis.Value, line.Am.Value * line.Fee.Value))
                        Warning("WRN-01", row + $"مبلغ قبل از تخفیف (Prdis) {line.Prdis} با تعداد × مبلغ واحد {line.Am * line.Fee} برابر نیست.");
                    decimal? vatBase = line.Adis ?? (line.Prdis != null ? line.Prdis - (line.Dis ?? 0) : null);
                    if (vatBase != null && line.Vra != null && line.Vam != null && Differs(line.Vam.Value, vatBase.Value * line.Vra.Value / 100))
                        Warning("WRN-02", row + $"مالیات بر ارزش افزوده (Vam) {line.Vam} با نرخ {line.Vra}٪ از {vatBase} نمی‌خواند.");
                }
                if (header.Tvam != null && body.Count > 0 && body.All(l => l?.Vam != null) && Differs(header.Tvam.Value, body.Sum(l => l.Vam.Value)))
                    Warning("WRN-03", $"مجموع مالیات بر ارزش افزوده (Tvam) {header.Tvam} با جمع ردیف‌ها {body.Sum(l => l.Vam.Value)} برابر نیست.");
                if (header.Tbill != null && body.Count > 0 && body.All(l => l?.Tsstam != null) && Differs(header.Tbill.Value, body.Sum(l => l.Tsstam.Value)))
                    Warning("WRN-04", $"مجموع صورتحساب (Tbill) {header.Tbill} با جمع مبلغ کل ردیف‌ها {body.Sum(l => l.Tsstam.Value)} برابر نیست.");
            }

            packet.Errors = errors;
            packet.Warnings = warnings;
            packet.Status = errors.Count == 0 ? Success : Failed;
            if (packet.Status == Success)
            {
                packet.ConfirmationReferenceId = Guid.NewGuid().ToString();
                if (ins == 3 && referenced != null)
                    referenced.Cancelled = true;
            }
        }

        private static bool Differs(decimal a, decimal b) => Math.Abs(a - b) > 1m;

        #endregion

        #region Inquiries

        internal List<InquiryResultModel> InquiryByUidAndFiscalId(string token, List<UidAndFiscalId> keys)
        {
            string client = ClientOf(token);
            return UseStore(store => keys.Select(key =>
            {
                string fiscalId = (key?.FiscalId ?? string.Empty).Trim();
                StoredPacket packet = string.Equals(fiscalId, client, StringComparison.OrdinalIgnoreCase)
                    ? store.Packets.FirstOrDefault(p => p.FiscalId == client && string.Equals(p.Uid, key.Uid?.Trim(), StringComparison.OrdinalIgnoreCase))
                    : null;
                return packet != null ? ResultOf(packet) : new InquiryResultModel { Uid = key?.Uid, FiscalId = fiscalId, Status = NotFound };
            }).ToList(), save: false);
        }

        internal List<InquiryResultModel> InquiryByReferenceId(string token, List<string> referenceIds)
        {
            string client = ClientOf(token);
            return UseStore(store => referenceIds.Select(reference =>
            {
                StoredPacket packet = store.Packets.FirstOrDefault(p => p.FiscalId == client && string.Equals(p.ReferenceNumber, reference?.Trim(), StringComparison.OrdinalIgnoreCase));
                return packet != null ? ResultOf(packet) : new InquiryResultModel { ReferenceNumber = reference, FiscalId = client, Status = NotFound };
            }).ToList(), save: false);
        }

        /// <summary>The invoices of the token's fiscal memory received from start (inclusive) to end (exclusive).</summary>
        internal List<InquiryResultModel> InquiryByTime(string token, DateTime start, DateTime end)
        {
            string client = ClientOf(token);
            return UseStore(store => store.Packets
                .Where(p => p.FiscalId == client && p.Received >= start && p.Received < end)
                .OrderBy(p => p.Received)
                .Select(ResultOf).ToList(), save: false);
        }

        private static InquiryResultModel ResultOf(StoredPacket packet)
        {
            return new InquiryResultModel
            {
                ReferenceNumber = packet.ReferenceNumber,
                Uid = packet.Uid,
                Status = packet.Status,
                PacketType = packet.PacketType,
                FiscalId = packet.FiscalId,
                Data = new List<InquiryDataModel>
                {
                    new InquiryDataModel
                    {
                        Error = packet.Errors ?? new List<InquiryMessageModel>(),
                        Warning = packet.Warnings ?? new List<InquiryMessageModel>(),
                        Success = packet.Status == Success,
                        ConfirmationReferenceId = packet.ConfirmationReferenceId,
                    },
                },
            };
        }

        #endregion

        #region Look-ups in the registry

        internal FiscalInformationModel GetFiscalInformation(string token, string fiscalId)
        {
            ClientOf(token);
            FiscalMemoryEntry entry = LoadRegistry().FiscalMemories.FirstOrDefault(f => string.Equals(f.FiscalId?.Trim(), fiscalId?.Trim(), StringComparison.OrdinalIgnoreCase));
            if (entry == null)
                return null;
            return new FiscalInformationModel { FiscalId = entry.FiscalId, NameTrade = entry.NameTrade, EconomicCode = entry.EconomicCode, FiscalStatus = entry.FiscalStatus };
        }

        internal EconomicCodeModel GetEconomicCodeInformation(string token, string economicCode)
        {
            ClientOf(token);
            string code = economicCode?.Trim();
            if (string.IsNullOrEmpty(code))
                return null;
            return LoadRegistry().Taxpayers.FirstOrDefault(t => t.EconomicCode?.Trim() == code || t.NationalId?.Trim() == code);
        }

        /// <summary>One page (counted from 1) of the goods and services catalogue.</summary>
        internal SearchResultModel<ServiceStuffModel> GetServiceStuffList(int page, int size)
        {
            List<ServiceStuffModel> all = LoadRegistry().ServiceStuff;
            page = Math.Max(page, 1);
            size = Math.Max(size, 1);
            return new SearchResultModel<ServiceStuffModel> { Page = page, Size = size, TotalCount = all.Count, Result = all.Skip((page - 1) * size).Take(size).ToList() };
        }

        private RegistryData LoadRegistry()
        {
            lock (_sync)
            {
                if (!File.Exists(RegistryPath))
                    File.WriteAllText(RegistryPath, JsonConvert.SerializeObject(new RegistryData(), Formatting.Indented), Encoding.UTF8);
                RegistryData registry = JsonConvert.DeserializeObject<RegistryData>(File.ReadAllText(RegistryPath, Encoding.UTF8)) ?? new RegistryData();
                registry.FiscalMemories = registry.FiscalMemories ?? new List<FiscalMemoryEntry>();
                registry.Taxpayers = registry.Taxpayers ?? new List<EconomicCodeModel>();
                registry.ServiceStuff = registry.ServiceStuff ?? new List<ServiceStuffModel>();
                return registry;
            }
        }

        #endregion

        #region The kept invoices

        /// <summary>
        /// Runs work on the kept invoices, read again from the folder under a file lock so that another
        /// run of the program sees the same state, and writes them back when save is set.
        /// </summary>
        private T UseStore<T>(Func<StoreData, T> work, bool save)
        {
            lock (_sync)
            {
                using (LockFolder())
                {
                    if (File.Exists(StorePath))
                        _store = JsonConvert.DeserializeObject<StoreData>(File.ReadAllText(StorePath, Encoding.UTF8)) ?? new StoreData();
                    _store.Packets = _store.Packets ?? new List<StoredPacket>();
                    _store.Rejected = _store.Rejected ?? new List<RejectedPacket>();
                    T result = work(_store);
                    if (save)
                    {
                        string temporary = StorePath + ".tmp";
                        File.WriteAllText(temporary, JsonConvert.SerializeObject(_store, FileSettings), Encoding.UTF8);
                        if (File.Exists(StorePath))
                            File.Delete(StorePath);
                        File.Move(temporary, StorePath);
                    }
                    return result;
                }
            }
        }

        private FileStream LockFolder()
        {
            string path = Path.Combine(Folder, "invoices.lock");
            for (int attempt = 0; ; attempt++)
            {
                try
                {
                    return new FileStream(path, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None);
                }
                catch (IOException) when (attempt < 100)
                {
                    Thread.Sleep(50);
                }
            }
        }

        #endregion

        private static long ToMilliseconds(DateTime utc) => (long)(utc - Epoch).TotalMilliseconds;

        private sealed class IssuedToken
        {
            public string ClientId;
            public DateTime Expires;
        }

        private sealed class StoreData
        {
            public List<StoredPacket> Packets { get; set; } = new List<StoredPacket>();
            public List<RejectedPacket> Rejected { get; set; } = new List<RejectedPacket>();
        }

        private sealed class StoredPacket
        {
            public string Uid { get; set; }
            public string ReferenceNumber { get; set; }
            public string FiscalId { get; set; }
            public string PacketType { get; set; }
            public DateTime Received { get; set; }
            public string Status { get; set; }
            public string ConfirmationReferenceId { get; set; }
            public bool Cancelled { get; set; }
            public InvoiceDto Invoice { get; set; }
            public List<InquiryMessageModel> Errors { get; set; }
            public List<InquiryMessageModel> Warnings { get; set; }
        }

        private sealed class RejectedPacket
        {
            public string FiscalId { get; set; }
            public DateTime Received { get; set; }
            public InvoiceDto Invoice { get; set; }
            public List<ErrorModel> Errors { get; set; }
        }

        private sealed class RegistryData
        {
            public List<FiscalMemoryEntry> FiscalMemories { get; set; } = new List<FiscalMemoryEntry>();
            public List<EconomicCodeModel> Taxpayers { get; set; } = new List<EconomicCodeModel>();
            public List<ServiceStuffModel> ServiceStuff { get; set; } = new List<ServiceStuffModel>();
        }

        private sealed class FiscalMemoryEntry
        {
            public string FiscalId { get; set; }
            public string EconomicCode { get; set; }
            public string NameTrade { get; set; }
            public FiscalStatus FiscalStatus { get; set; }
        }
    }
}
