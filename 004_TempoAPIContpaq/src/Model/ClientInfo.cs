namespace Tempo_API_Contpaq.Model
{
    /// <summary>
    /// Settings of the payroll web API client: the B2C sign-in application (client id, secret,
    /// scopes, authority, redirect URI, sign-in policy) and the API's subscription keys and base
    /// address.
    /// </summary>
    public class ClientInfo
    {
        public string clientID;
        public string secret;
        public string[] scopes;
        public string authDir;
        public string callBack;
        public string signInPolicy;
        public string primaryKey;
        public string secondaryKey;
        public string baseAddress;
    }
}
