// Stands in for the tax web service SDK's answer models (TaxCollectData.Library.Dto.Content). Each model
// prints itself as "Name { Field = value, ... }"; lists of result data print as JSON.
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Newtonsoft.Json;
using TaxCollectData.Library.Enums;

namespace TaxCollectData.Library.Dto.Content
{
    internal static class ModelText
    {
        internal static string Format(string name, params object[] fieldsAndValues)
        {
            var text = new StringBuilder(name).Append(" { ");
            for (int i = 0; i < fieldsAndValues.Length; i += 2)
            {
                if (i > 0)
                    text.Append(", ");
                text.Append(fieldsAndValues[i]).Append(" = ").Append(fieldsAndValues[i + 1]);
            }
            return text.Append(" }").ToString();
        }

        internal static string Json(object value)
        {
            return value == null ? string.Empty : JsonConvert.SerializeObject(value, Formatting.None);
        }
    }

    public class ErrorModel
    {
        public string ErrorCode { get; set; }
        public string Detail { get; set; }

        public override string ToString() => ModelText.Format(nameof(ErrorModel), nameof(ErrorCode), ErrorCode, nameof(Detail), Detail);
    }

    public class PacketResponse
    {
        public string Uid { get; set; }
        public string PacketType { get; set; }
        public string ReferenceNumber { get; set; }

        public override string ToString() => ModelText.Format(nameof(PacketResponse), nameof(Uid), Uid, nameof(PacketType), PacketType, nameof(ReferenceNumber), ReferenceNumber);
    }

    public class AsyncResponseModel
    {
        public long Timestamp { get; set; }
        public List<PacketResponse> Result { get; set; } = new List<PacketResponse>();
        public List<ErrorModel> Errors { get; set; } = new List<ErrorModel>();

        public override string ToString() => ModelText.Format(nameof(AsyncResponseModel), nameof(Timestamp), Timestamp,
            nameof(Result), "[" + string.Join(", ", Result.Select(r => r.ToString())) + "]",
            nameof(Errors), "[" + string.Join(", ", Errors.Select(e => e.ToString())) + "]");
    }

    public class KeyModel
    {
        public string Id { get; set; }
        public string Algorithm { get; set; }
        public int Purpose { get; set; }
        public string Key { get; set; }

        public override string ToString() => ModelText.Format(nameof(KeyModel), nameof(Id), Id, nameof(Algorithm), Algorithm, nameof(Purpose), Purpose, nameof(Key), Key);
    }

    public class ServerInformationModel
    {
        public long ServerTime { get; set; }
        public List<KeyModel> PublicKeys { get; set; } = new List<KeyModel>();

        public override string ToString() => ModelText.Format(nameof(ServerInformationModel), nameof(ServerTime), ServerTime, nameof(PublicKeys), $"[{PublicKeys.Count}]");
    }

    public class TokenModel
    {
        public string Token { get; set; }
        /// <summary>When the token stops being accepted, in milliseconds since 1970-01-01 UTC.</summary>
        public long ExpiresIn { get; set; }

        public override string ToString() => ModelText.Format(nameof(TokenModel), nameof(Token), Token, nameof(ExpiresIn), ExpiresIn);
    }

    /// <summary>One message of an inquiry's data: an error or a warning about the invoice.</summary>
    public class InquiryMessageModel
    {
        [JsonProperty("code")] public string Code { get; set; }
        [JsonProperty("message")] public string Message { get; set; }
        [JsonProperty("errorType")] public string ErrorType { get; set; }
    }

    /// <summary>The outcome of checking one invoice (confirmationReferenceId is read up to the comma after it).</summary>
    public class InquiryDataModel
    {
        [JsonProperty("error")] public List<InquiryMessageModel> Error { get; set; } = new List<InquiryMessageModel>();
        [JsonProperty("warning")] public List<InquiryMessageModel> Warning { get; set; } = new List<InquiryMessageModel>();
        [JsonProperty("confirmationReferenceId")] public string ConfirmationReferenceId { get; set; }
        [JsonProperty("success")] public bool Success { get; set; }
    }

    public class InquiryResultModel
    {
        public string ReferenceNumber { get; set; }
        public string Uid { get; set; }
        /// <summary>SUCCESS, FAILED or NOT_FOUND.</summary>
        public string Status { get; set; }
        public string PacketType { get; set; }
        public string FiscalId { get; set; }
        public List<InquiryDataModel> Data { get; set; }

        public override string ToString() => ModelText.Format(nameof(InquiryResultModel), nameof(ReferenceNumber), ReferenceNumber, nameof(Uid), Uid,
            nameof(Status), Status, nameof(PacketType), PacketType, nameof(FiscalId), FiscalId, nameof(Data), ModelText.Json(Data));
    }

    public class FiscalInformationModel
    {
        public string FiscalId { get; set; }
        public string NameTrade { get; set; }
        public FiscalStatus FiscalStatus { get; set; }
        public string EconomicCode { get; set; }

        public override string ToString() => ModelText.Format(nameof(FiscalInformationModel), nameof(FiscalId), FiscalId, nameof(NameTrade), NameTrade,
            nameof(FiscalStatus), FiscalStatus, nameof(EconomicCode), EconomicCode);
    }

    public class EconomicCodeModel
    {
        public string EconomicCode { get; set; }
        public string NameTrade { get; set; }
        public string NationalId { get; set; }
        public string TaxpayerStatus { get; set; }
        public string TaxpayerType { get; set; }
        public string PostalcodeTaxpayer { get; set; }
        public string AddressTaxpayer { get; set; }

        public override string ToString() => ModelText.Format(nameof(EconomicCodeModel), nameof(EconomicCode), EconomicCode, nameof(NameTrade), NameTrade,
            nameof(NationalId), NationalId, nameof(TaxpayerStatus), TaxpayerStatus, nameof(TaxpayerType), TaxpayerType,
            nameof(PostalcodeTaxpayer), PostalcodeTaxpayer, nameof(AddressTaxpayer), AddressTaxpayer);
    }

    public class ServiceStuffModel
    {
        public string Id { get; set; }
        public string Description { get; set; }
        public decimal? Vat { get; set; }

        public override string ToString() => ModelText.Format(nameof(ServiceStuffModel), nameof(Id), Id, nameof(Description), Description, nameof(Vat), Vat);
    }

    public class SearchResultModel<T>
    {
        public int Page { get; set; }
        public int Size { get; set; }
        public int TotalCount { get; set; }
        public List<T> Result { get; set; } = new List<T>();

        public override string ToString() => ModelText.Format("SearchResultModel", nameof(Page), Page, nameof(Size), Size, nameof(TotalCount), TotalCount,
            nameof(Result), "[" + string.Join(", ", Result.Select(r => r?.ToString())) + "]");
    }
}
