// Stands in for the tax web service SDK's API calls (TaxCollectData.Library.Business): server information,
// token, sending invoices, inquiries and taxpayer look-ups. Each call goes to the local tax service
// (Service/LocalTaxService.cs), which keeps what is sent and answers from it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text.RegularExpressions;
using TaxCollectData.Library.Dto;
using TaxCollectData.Library.Dto.Config;
using TaxCollectData.Library.Dto.Content;
using TaxCollectData.Library.Dto.Transfer;
using TaxCollectData.Library.Service;

namespace TaxCollectData.Library.Business
{
    public class TaxApis
    {
        private readonly LocalTaxService _service;
        private readonly string _clientId;
        private readonly SignatoryConfig _signatory;
        private string _token;

        internal TaxApis(LocalTaxService service, string clientId, SignatoryConfig signatory)
        {
            _service = service;
            _clientId = clientId;
            _signatory = signatory;
        }

        public ServerInformationModel GetServerInformation()
        {
            return _service.GetServerInformation();
        }

        /// <summary>Takes a token for the fiscal memory ID given to Init; the later calls carry it.</summary>
        public TokenModel RequestToken()
        {
            TokenModel token = _service.IssueToken(_clientId, _signatory.PrivateKey);
            _token = token.Token;
            return token;
        }

        public HttpResponse<AsyncResponseModel> SendInvoices(List<InvoiceDto> invoices)
        {
            return new HttpResponse<AsyncResponseModel>(_service.ReceiveInvoices(_token, invoices ?? new List<InvoiceDto>()));
        }

        public List<InquiryResultModel> InquiryByUidAndFiscalId(List<UidAndFiscalId> uidAndFiscalIds)
        {
            return _service.InquiryByUidAndFiscalId(_token, uidAndFiscalIds ?? new List<UidAndFiscalId>());
        }

        public List<InquiryResultModel> InquiryByReferenceId(List<string> referenceIds)
        {
            return _service.InquiryByReferenceId(_token, referenceIds ?? new List<string>());
        }

        /// <summary>The invoices received on the given day (or from the given time to the end of that day).</summary>
        public List<InquiryResultModel> InquiryByTime(string time)
        {
            DateTime start = ReadTime(time, out _);
            return _service.InquiryByTime(_token, start, start.Date.AddDays(1));
        }

        /// <summary>The invoices received from the start to the end; an end without a time takes in its whole day.</summary>
        public List<InquiryResultModel> InquiryByTimeRange(string startTime, string endTime)
        {
            DateTime start = ReadTime(startTime, out _);
            DateTime end = ReadTime(endTime, out bool endHasTime);
            return _service.InquiryByTime(_token, start, endHasTime ? end : end.AddDays(1));
        }

        public FiscalInformationModel GetFiscalInformation(string fiscalId)
        {
            return _service.GetFiscalInformation(_token, fiscalId);
        }

        public EconomicCodeModel GetEconomicCodeInformation(string economicCode)
        {
            return _service.GetEconomicCodeInformation(_token, economicCode);
        }

        /// <summary>The goods and services catalogue is public: no token is needed.</summary>
        public SearchResultModel<ServiceStuffModel> GetServiceStuffList(SearchDto searchDto)
        {
            if (searchDto == null)
                throw new ArgumentNullException(nameof(searchDto));
            return _service.GetServiceStuffList(searchDto.Page, searchDto.Size);
        }

        private static readonly Regex TimePattern = new Regex(@"^(\d{4})[-/](\d{1,2})[-/](\d{1,2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2}))?)?$");

        /// <summary>
        /// Reads a date, with or without a time, written with Latin digits as yyyy-MM-dd or yyyy/MM/dd
        /// and optionally HH:mm[:ss]. A year before 1700 is read as a year of the Persian calendar.
        /// </summary>
        private static DateTime ReadTime(string text, out bool hasTime)
        {
            text = (text ?? string.Empty).Trim();
            Match match = TimePattern.Match(text);
            if (!match.Success)
                throw new FormatException($"'{text}' is not a date (yyyy-MM-dd or yyyy/MM/dd, optionally with HH:mm:ss).");
            int Part(int group) => match.Groups[group].Success ? int.Parse(match.Groups[group].Value, CultureInfo.InvariantCulture) : 0;
            hasTime = match.Groups[4].Success;
            Calendar calendar = Part(1) < 1700 ? new PersianCalendar() : (Calendar)new GregorianCalendar();
            return calendar.ToDateTime(Part(1), Part(2), Part(3), Part(4), Part(5), Part(6), 0);
        }
    }
}
