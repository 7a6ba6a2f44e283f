/*
 * Turns RestSharp responses from the licensing servers into one success-or-failure record, and
 * holds the JSON shapes those servers return. ScanAPIResponse classifies each response and builds
 * failures through SetAPITxnLogArgs. A 401 also clears the shared RegistrationApi.CrmAuthToken, so
 * the next authenticated call fetches a new token.
 */
using System;
using RestSharp;
using System.Net;
using Newtonsoft.Json;

namespace PrideTor
{
    public static class APITools
    {
        /// <summary>
        /// Checks run in a fixed order. A 401 comes first, so an expired token is cleared even when
        /// the body is empty. Empty content comes next. Any status other than 200 or 202 then has
        /// its body read as a TxnResp and copied through: a 400 with
        /// {"isSuccess":false,"ErrorCode":"E1","txnOutCome":"Bad key"} yields IsSuccess false,
        /// ErrCode "E1", OutcomeMsg "Bad key". A 200 or 202 with content gives IsSuccess true with
        /// no error fields set.
        /// </summary>
        public static ApiTxnLogArgs ScanAPIResponse(IRestResponse response)
        {
            ApiTxnLogArgs ApiLog = null;
            if (response.StatusCode == HttpStatusCode.Unauthorized) {
                RegistrationApi.CrmAuthToken = "";
                return SetAPITxnLogArgs(false, response.StatusCode.ToString(), response.ErrorMessage + " Auth Token Expired. Please try again.");
            }
            if (string.IsNullOrEmpty(response.Content))
                return SetAPITxnLogArgs(false, "", "Failed to get Response. Check connectivity or API settings. " + response.ErrorMessage);

            if (response.StatusCode != HttpStatusCode.OK && response.StatusCode != HttpStatusCode.Accepted)
            {
                TxnResp apiResp = JsonConvert.DeserializeObject<TxnResp>(response.Content);
                ApiLog = APITools.SetAPITxnLogArgs(apiResp.isSuccess, apiResp.ErrorCode, apiResp.txnOutCome);
            }

            if (ApiLog != null) return ApiLog;

            return new ApiTxnLogArgs { IsSuccess = true };
        }

        /// <summary>
        /// Stamps the local time and copies the code and message only on failure, so a successful
        /// record leaves ErrCode and OutcomeMsg null whatever is passed.
        /// </summary>
        public static ApiTxnLogArgs SetAPITxnLogArgs(bool IsSuccess, string ErrorCode = "", string ErrorMsg = "")
        {
            ApiTxnLogArgs obj = new ApiTxnLogArgs();
            obj.TxnDateTime = System.DateTime.Now;
            obj.IsSuccess = IsSuccess;
            obj.AppUserName = obj.AppUserName;
            if (!IsSuccess)
            {
                obj.ErrCode = ErrorCode;
                obj.OutcomeMsg = ErrorMsg;
            }
            return obj;
        }
    }
    public class ApiTxnLogArgs
    {
        public System.DateTime TxnDateTime { get; set; }
        public string TxnID { get; set; }
        public bool IsSuccess { get; set; }
        public string SigningProfile { get; set; }
        public string ApiAction { get; set; }
        public string ApiTitle { get; set; }
        public string ErrCode { get; set; }
        public string OutcomeMsg { get; set; }
        public string Info1 { get; set; }
        public string Info2 { get; set; }
        public string AppUserName { get; set; }
        public string ASPName { get; set; }
    }

    public class TxnResp
    {
        public bool isSuccess { get; set; }
        public string txnOutCome { get; set; }
        public string ErrorCode { get; set; }
    }

    public class TxnRespWithClientInfoId
    {
        public bool IsSuccess { get; set; }
        public int clientInfoId { get; set; }
        public string ErrorMsg { get; set; }
    }

    public class TxnRespWithInvNo
    {
        public bool isSuccess { get; set; }
        public string txnOutCome { get; set; }
        public string InvNo { get; set; }
        public string InvNoWithPrefix { get; set; }
        public string ErrorCode { get; set; }
    }

    /// <summary>
    /// Deriving from EventArgs lets the same result object be passed through events.
    /// </summary>
    public class TxnRespWithObj<T> : EventArgs
    {
        public bool IsSuccess { get; set; }
        public string TxnOutcome { get; set; }
        public T RespObj { get; set; }
        public string ErrorCode { get; set; }
    }

    /// <summary>
    /// Outer envelope of the license API responses; Data carries a JSON string that callers
    /// deserialize a second time into the real payload.
    /// </summary>
    public class APIResp
    {
        public string Status_cd { get; set; }
        public string Data { get; set; }
    }
}
