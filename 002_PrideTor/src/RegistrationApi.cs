/*
 * Client for the licensing and authentication servers: it fetches a license by user ID or by
 * TPCRN, looks up TPCRN details, surrenders a license, checks a site key and obtains a bearer
 * token. Every call builds a RestSharp request, runs it synchronously and passes the response
 * through APITools.ScanAPIResponse, except GetAuthToken, which reads its reply directly. The
 * license and surrender calls share the static CrmAuthToken: they fetch one when it is empty, and
 * a 401 seen by ScanAPIResponse clears it so the next call logs in again. Failures come back as
 * result objects carrying a message.
 */
using System;
using Newtonsoft.Json;
using RestSharp;
using System.Net;

namespace PrideTor
{
    public class RegistrationApi
    {

        // The servers' base addresses come from the appSettings keys PrideTor.ApiBaseUrl and
        // PrideTor.AuthApiBaseUrl of the program's config file when it sets them.
        public static string ApiBaseUrl = System.Configuration.ConfigurationManager.AppSettings["PrideTor.ApiBaseUrl"] ?? "https://products.licensing.example/api";
        /// <summary>
        /// Used only by GetAuthToken; every other call goes to ApiBaseUrl.
        /// </summary>
        public static string AuthApiBaseUrl = System.Configuration.ConfigurationManager.AppSettings["PrideTor.AuthApiBaseUrl"] ?? "https://crm.licensing.example/api";
        /// <summary>
        /// Static bearer token shared by every call in the process; null or empty means the next
        /// authenticated call must log in first. It holds the txnOutCome text of a successful
        /// GetAuthToken reply.
        /// </summary>
        public static string CrmAuthToken;

        /// <summary>
        /// Works in two steps. It first looks up the TPCRN without a token, then logs in with the
        /// returned RegisteredUserID and OldCRMPassword through GetLicenseByUserID, with
        /// NewLocation sent as false. On failure the result has RespObj null and TxnOutcome set by
        /// whichever step failed.
        /// </summary>
        public static TxnRespWithObj<RegistrationDetails> GetLicenseByTPCRN(string TPCRN, string SiteKey, string Location, string ProductName, string ComputerName, bool IsCloudHosted = false)
        {
            bool isSuccess = false;

            RegistrationDetails regDetails = null;
            APIResp realResp;
            ApiTxnLogArgs apiLog;
            TPCRNDetails tpcrnDetails = null;
            TxnRespWithObj<RegistrationDetails> RetResult = null;

            string txnMsg = string.Empty;

            try
            {
                RestClient apiClient = new RestClient(ApiBaseUrl + "/LicenseV2/GetTPCRNDetails");
                // The default system proxy is used with the current Windows user's credentials, so
                // requests can pass an authenticating proxy. The same setup is repeated in the
                // license, TPCRN and surrender calls.
                IWebProxy proxy = WebRequest.DefaultWebProxy;
                proxy.Credentials = CredentialCache.DefaultCredentials;
                apiClient.Proxy = proxy;
                RestRequest apiRequest = new RestRequest(Method.GET);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.RequestFormat = DataFormat.Json;
                apiRequest.AddQueryParameter("TPCRN", TPCRN);

                IRestResponse apiResp = apiClient.Execute(apiRequest);
                apiLog = APITools.ScanAPIResponse(apiResp);
                txnMsg = apiLog.OutcomeMsg;
                // Assigns and tests in one step; when the scan failed, isSuccess stays false and
                // txnMsg keeps the scan's message.
                if (isSuccess = apiLog.IsSuccess)
                {
                    try
                    {
                        // The body is an APIResp envelope whose Data is itself JSON, hence the
                        // second deserialization into TPCRNDetails.
                        realResp = JsonConvert.DeserializeObject<APIResp>(apiResp.Content.ToString());
                        tpcrnDetails = JsonConvert.DeserializeObject<TPCRNDetails>(realResp.Data);
                        // Without the stored password no login is possible, so the lookup fails
                        // here before any token request.
                        if (string.IsNullOrEmpty(tpcrnDetails.OldCRMPassword))
                        {
                            isSuccess = false;
                            txnMsg = "Password for TPCRN not Retrive or might have change in new CRM.";
                        }
                        else
                        {
                            // Cloud-hosted installs send a hash of the registered user ID instead
                            // of the caller's SiteKey, so the key follows the user rather than the
                            // machine.
                            if (IsCloudHosted)
                                RetResult = RegistrationApi.GetLicenseByUserID(tpcrnDetails.RegisteredUserID, tpcrnDetails.OldCRMPassword, TPCrypto.GetHashKey(tpcrnDetails.RegisteredUserID), Location, ProductName, false, ComputerName);
                            else
                                RetResult = RegistrationApi.GetLicenseByUserID(tpcrnDetails.RegisteredUserID, tpcrnDetails.OldCRMPassword, SiteKey, Location, ProductName, false, ComputerName);
                            if (RetResult.IsSuccess && RetResult.RespObj != null)
                            {
                                RetResult.RespObj.UserPassword = tpcrnDetails.OldCRMPassword;
                                return RetResult;
                            }
                            // The inner call failed, so its outcome message becomes this method's
                            // message.
                            isSuccess = false;
                            txnMsg = RetResult.TxnOutcome;
                        }
                    }
                    catch (Exception ex)
                    {
                        // Any parse failure, including a null envelope or Data, is reported with
                        // one fixed message and the exception text is dropped.
                        isSuccess = false;
                        txnMsg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                isSuccess = false;
                txnMsg = ex.Message;
            }
            // Reached only on failure; regDetails is never assigned in this method, so RespObj is
            // always null here.
            RetResult = new TxnRespWithObj<RegistrationDetails> { IsSuccess = isSuccess, TxnOutcome = txnMsg, RespObj = regDetails };
            return RetResult;
        }


        /// <summary>
        /// Ensures a token exists, then asks for the license bound to SiteKey, Location and
        /// ComputerName, with IsNewSiteKey always sent as true. On success TxnOutcome is "Success"
        /// and RespObj carries the decoded RegistrationDetails, with UserPassword replaced by
        /// Password.
        /// </summary>
        public static TxnRespWithObj<RegistrationDetails> GetLicenseByUserID(string UserId, string Password, string SiteKey, string Location, string ProductName, bool NewLocation, string ComputerName)
        {
            bool isSuccess;
            string txnMsg;
            RegistrationDetails regDetails = null;
            ApiTxnLogArgs apiLog;
            APIResp realResp;
            TxnRespWithObj<RegistrationDetails> RetResult;
            try
            {
                if (string.IsNullOrEmpty(RegistrationApi.CrmAuthToken))
                {
                    // A failed login returns at once with the token service's message and leaves
                    // CrmAuthToken empty, so the next call tries again.
                    TxnResp result = GetAuthToken(UserId, Password);
                    if (!result.isSuccess)
                    {
                        RetResult = new TxnRespWithObj<RegistrationDetails>();
                        RetResult.IsSuccess = result.isSuccess;
                        RetResult.TxnOutcome = result.txnOutCome;
                        return RetResult;
                    }
                    RegistrationApi.CrmAuthToken = result.txnOutCome;
                }
                RestClient apiClient = new RestClient(ApiBaseUrl + "/LicenseV2/GetLicense");
                IWebProxy proxy = WebRequest.DefaultWebProxy;
                proxy.Credentials = CredentialCache.DefaultCredentials;
                apiClient.Proxy = proxy;
                RestRequest apiRequest = new RestRequest(Method.GET);

                bool IsNewSiteKey = true;

                apiRequest.AddHeader("Authorization", "Bearer " + RegistrationApi.CrmAuthToken);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.RequestFormat = DataFormat.Json;
                apiRequest.AddQueryParameter("ProductName", ProductName);
                apiRequest.AddQueryParameter("Location", Location);
                apiRequest.AddQueryParameter("SiteKey", SiteKey);
                apiRequest.AddQueryParameter("ComputerName", ComputerName);
                // Booleans go on the query string as "True" or "False" through Convert.ToString.
                apiRequest.AddQueryParameter("NewLocation", Convert.ToString(NewLocation));
                apiRequest.AddQueryParameter("IsNewSiteKey", Convert.ToString(IsNewSiteKey));

                IRestResponse apiResp = apiClient.Execute(apiRequest);

                apiLog = APITools.ScanAPIResponse(apiResp);
                txnMsg = apiLog.OutcomeMsg;
                if (isSuccess = apiLog.IsSuccess)
                {
                    try
                    {
                        realResp = JsonConvert.DeserializeObject<APIResp>(apiResp.Content.ToString());
                        regDetails = JsonConvert.DeserializeObject<RegistrationDetails>(realResp.Data);
                        txnMsg = "Success";
                    }
                    catch (Exception ex)
                    {
                        isSuccess = false;
                        txnMsg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                isSuccess = false;
                txnMsg = ex.Message;
            }
            RetResult = new TxnRespWithObj<RegistrationDetails> { IsSuccess = isSuccess, TxnOutcome = txnMsg, RespObj = regDetails };
            if (RetResult.IsSuccess && RetResult.RespObj != null)
            {
                RetResult.RespObj.UserPassword = Password;
            }
            return RetResult;
        }


        /// <summary>
        /// Makes the same lookup as the first step of GetLicenseByTPCRN, without a token, but
        /// returns the TPCRNDetails as they are, even when OldCRMPassword is empty.
        /// </summary>
        public static TxnRespWithObj<TPCRNDetails> GetTPCRNDetailsFromOldCRM(string TPCRN)
        {
            bool isSuccess = false;
            APIResp realResp;
            ApiTxnLogArgs apiLog;
            TPCRNDetails tpcrnDetails = null;
            TxnRespWithObj<TPCRNDetails> RetResult = null;

            string txnMsg = string.Empty;

            try
            {
                RestClient apiClient = new RestClient(ApiBaseUrl + "/LicenseV2/GetTPCRNDetails");
                IWebProxy proxy = WebRequest.DefaultWebProxy;
                proxy.Credentials = CredentialCache.DefaultCredentials;
                apiClient.Proxy = proxy;
                RestRequest apiRequest = new RestRequest(Method.GET);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.RequestFormat = DataFormat.Json;
                apiRequest.AddQueryParameter("TPCRN", TPCRN);

                IRestResponse apiResp = apiClient.Execute(apiRequest);
                apiLog = APITools.ScanAPIResponse(apiResp);
                txnMsg = apiLog.OutcomeMsg;
                if (isSuccess = apiLog.IsSuccess)
                {
                    try
                    {
                        realResp = JsonConvert.DeserializeObject<APIResp>(apiResp.Content.ToString());
                        tpcrnDetails = JsonConvert.DeserializeObject<TPCRNDetails>(realResp.Data);
                    }
                    catch (Exception ex)
                    {
                        isSuccess = false;
                        txnMsg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                isSuccess = false;
                txnMsg = ex.Message;
            }
            RetResult = new TxnRespWithObj<TPCRNDetails> { IsSuccess = isSuccess, TxnOutcome = txnMsg, RespObj = tpcrnDetails };
            return RetResult;
        }

        /// <summary>
        /// Uses the same token handling as GetLicenseByUserID and returns the login failure itself
        /// when that fails. Only the scan's success flag and message are copied, so ErrorCode stays
        /// null even when ScanAPIResponse set ErrCode. The body of a successful reply is not read.
        /// </summary>
        public static TxnResp SurrenderLicense(string UserId, string Password, string ProductName, string SiteKey, string Location)
        {
            ApiTxnLogArgs apiLog;
            TxnResp TxnObj = new TxnResp();
            try
            {
                if (string.IsNullOrEmpty(RegistrationApi.CrmAuthToken))
                {
                    TxnResp result = GetAuthToken(UserId, Password);
                    if (!result.isSuccess)
                    {
                        return result;
                    }
                    RegistrationApi.CrmAuthToken = result.txnOutCome;
                }
                RestClient apiClient = new RestClient(ApiBaseUrl + "/LicenseV2/SurrenderTPITLicense");
                IWebProxy proxy = WebRequest.DefaultWebProxy;
                proxy.Credentials = CredentialCache.DefaultCredentials;
                apiClient.Proxy = proxy;
                RestRequest apiRequest = new RestRequest(Method.GET);
                apiRequest.AddHeader("Authorization", "Bearer " + RegistrationApi.CrmAuthToken);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.RequestFormat = DataFormat.Json;
                apiRequest.AddQueryParameter("ProductName", ProductName);
                apiRequest.AddQueryParameter("Location", Location);
                apiRequest.AddQueryParameter("SiteKey", SiteKey);

                IRestResponse apiResp = apiClient.Execute(apiRequest);

                apiLog = APITools.ScanAPIResponse(apiResp);
                TxnObj.isSuccess = apiLog.IsSuccess;
                TxnObj.txnOutCome = apiLog.OutcomeMsg;
            }
            catch (Exception ex)
            {
                TxnObj.isSuccess = false;
                TxnObj.txnOutCome = ex.Message;
            }
            return TxnObj;
        }

        /// <summary>
        /// Posts the user name and password as JSON to the auth server. The body is deserialized
        /// before the status check, so a non-200 reply keeps the server's own txnOutCome, and the
        /// composed status text is used only when that field is null. For example, a 400 with
        /// {"isSuccess":false,"txnOutCome":"Invalid user"} returns isSuccess false and "Invalid
        /// user", while an empty body returns the connectivity message.
        /// </summary>
        public static TxnResp GetAuthToken(string UserId, string Password)
        {
            TxnResp RetValue = new TxnResp { isSuccess = false };
            try
            {
                RestClient apiClient = new RestClient(AuthApiBaseUrl + "/AuthTokenV1/AuthToken");
                RestRequest apiRequest = new RestRequest(Method.POST);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.AddJsonBody(new
                {
                    UserName = UserId,
                    Password = Password
                });

                IRestResponse apiResp = apiClient.Execute(apiRequest);
                if (string.IsNullOrEmpty(apiResp.Content)) throw new Exception("Failed to get Response. Check connectivity or API settings.");
                RetValue = JsonConvert.DeserializeObject<TxnResp>(apiResp.Content.ToString());
                // A 200 whose body has isSuccess false is returned unchanged; the callers here
                // check isSuccess, not the status.
                if (apiResp.StatusCode != HttpStatusCode.OK)
                    throw new Exception($"{apiResp.StatusCode} - {apiResp.StatusDescription} - {RetValue.txnOutCome}");
            }
            catch (Exception ex)
            {
                // Keeps a message already parsed from the body and otherwise falls back to the
                // exception text. isSuccess keeps whatever the body said, or false if parsing
                // never happened.
                RetValue.txnOutCome = RetValue.txnOutCome ?? ex.Message;
            }
            return RetValue;
        }

        /// <summary>
        /// Returns only the error code of the check. A success gives null, since ScanAPIResponse
        /// sets no ErrCode then; a 401 gives "Unauthorized"; an empty body or an exception gives an
        /// empty string; any other status gives the server's ErrorCode. The host name comes from
        /// Environment.MachineName, and this client is given no proxy or token.
        /// </summary>
        public static string CheckSiteKey(string UserId, string Location, string SiteKey, string ProductName)
        {
            string txnMsg;
            ApiTxnLogArgs apiLog;
            TxnResp TxnObj = new TxnResp();
            string ErrorCode = "";
            try
            {
                RestClient apiClient = new RestClient(ApiBaseUrl + "/LicenseV2/CheckSiteKey");
                RestRequest apiRequest = new RestRequest(Method.GET);
                apiRequest.AddHeader("Content-Type", "application/json; charset=utf-8");
                apiRequest.RequestFormat = DataFormat.Json;
                apiRequest.AddQueryParameter("UserId", UserId);
                apiRequest.AddQueryParameter("Location", Location);
                apiRequest.AddQueryParameter("SiteKey", SiteKey);
                apiRequest.AddQueryParameter("ProductName", ProductName);
                apiRequest.AddQueryParameter("HostName", Environment.MachineName);

                IRestResponse apiResp = apiClient.Execute(apiRequest);

                apiLog = APITools.ScanAPIResponse(apiResp);
                txnMsg = apiLog.OutcomeMsg;
                ErrorCode = apiLog.ErrCode;
            }
            catch (Exception ex)
            {
            }
            return ErrorCode;
        }
    }
}
