// Part of the plain stand-in for the product's back end: routes of a client's e-mail and splash.
//   client/SecureEmail                                   the client record's SecureEmail (false without one)
//   client/MediaMessage/GetSplashMediaMessages           the client's media messages a person put in the store
//                                                        (mediamessages/<messageID>.json, by ClientNo)
//   client/MediaMessage/didUserSeeTheSplashMessage       whether the user has closed that message
//   client/MediaMessage/AddSplashMessageReadByMsgIDAndClientNo  notes that the user closed it (usersettings)
// A message's picture is the blob named by its mediaDescription in Azure storage's "prod" container.
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static readonly Dictionary<string, Func<Args, JToken>> ClientRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/secureemail"] = a => { var c = TelteNex.ClientByNo(a.S("clientNo")); return c != null && c.Get("SecureEmail") != null && (bool)c.Get("SecureEmail"); },
            ["client/mediamessage/getsplashmediamessages"] = a => Rows(Store.Where("mediamessages", m => m.Is("ClientNo", a.S("ClientNo")))),
            ["client/mediamessage/diduserseethesplashmessage"] = a => Setting("usersettings", a.S("user"), "SplashMessageSeen" + a.S("msgID")).Type == JTokenType.Boolean,
            ["client/mediamessage/addsplashmessagereadbymsgidandclientno"] = a => TelteNex.SetSetting("usersettings", a.S("readUser"), "SplashMessageSeen" + a.S("msgID"), true),
        };
    }
}
