// Stands in for the tax web service SDK's HTTP answer wrapper (TaxCollectData.Library.Dto.Transfer).
namespace TaxCollectData.Library.Dto.Transfer
{
    public class HttpResponse<T>
    {
        public HttpResponse(T body)
        {
            Body = body;
        }

        public T Body { get; }
    }
}
