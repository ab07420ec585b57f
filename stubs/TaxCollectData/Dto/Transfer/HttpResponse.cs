// Stands in for the tax web service SDK's HTTP answer wrapper (TaxCollectData.Library.Dto.Transfer).
namespace TaxCollectData.Library.Dto.Transfer
{
    public class HttpResponse<T>
    {
        public HttpResponse(int status, T body)
        {
            Status = status;
            Body = body;
        }

        public int Status { get; }

        public T Body { get; }
    }
}
