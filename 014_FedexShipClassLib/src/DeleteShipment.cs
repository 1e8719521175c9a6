using System;
using System.Collections.Generic;
using CCLibNew;
using System.IO;


namespace FedexShipClassLib
{
    /// <summary>
    /// Cancels one shipment with the carrier, then marks its label row as Canceled or writes an
    /// exception row. Returns "Success", "Failed", or an empty string when the reply severity is
    /// anything other than SUCCESS.
    /// </summary>
    public class DeleteShipment
    {
        /// <summary>
        /// These fields are static, so every instance shares them. Each call overwrites them before
        /// CreateDeleteShipmentRequest reads them.
        /// </summary>
        static string ClientAccount = "";
        static string ClientMeterNumber = "";
        static string CCMasterId = "";
        static string UserId = "";
        static string FedexTrackingNumber = "";

        public string DeleteShipmentMethod(PassInfoToFedexWebService pitfw)
        {
            string strResults = "";

            ClientAccount = pitfw.ClientAccount;
            ClientMeterNumber = pitfw.ClientMeterNumber;
            CCMasterId = pitfw.CCMasterId;
            UserId = pitfw.UserId;
            FedexTrackingNumber = pitfw.FedexTrackingNumber;

            // Must come after the static fields are assigned, because the request is built from
            // them.
            DeleteShipmentWebReference.DeleteShipmentRequest request = CreateDeleteShipmentRequest();

            DeleteShipmentWebReference.ShipService service = new DeleteShipmentWebReference.ShipService();

            // The property file, when enabled, replaces the service's endpoint URL.
            if(usePropertyFile())
            {
                service.Url = getProperty("endpoint");
            }

            try
            {
                // This is the call to the web service passing in a DeleteShipmentRequest and returning a ShipmentReply
                DeleteShipmentWebReference.ShipmentReply reply = service.deleteShipment(request);

                // Only a SUCCESS reply updates the database. Any other severity leaves the row
                // untouched and strResults empty.
                if (reply.HighestSeverity == DeleteShipmentWebReference.NotificationSeverityType.SUCCESS)
                {
                    strResults = "Success";

                    List<string> lstField = new List<string>();

                    lstField.Add("Status");
                    lstField.Add("DateCanceled");

                    List<string> lstValues = new List<string>();

                    lstValues.Add("Canceled");
                    lstValues.Add(DateTime.Now.ToString());
                    lstValues.Add(DateTime.Now.ToString());

                    List<string> lstWhereField = new List<string>();

                    lstWhereField.Add("TrackingNo");

                    List<string> lstWhereValue = new List<string>();

                    // Matches on the tracking number passed in, even when the request sent the one
                    // from the property file.
                    lstWhereValue.Add(FedexTrackingNumber);

                    DBOperationsLibFile ClassDBOperationsLibFile = new DBOperationsLibFile();

                    ClassDBOperationsLibFile.UpdateDBSQLParams("TelteNexDev", "tblShippingLabels", lstField, lstValues, lstWhereField, lstWhereValue);

                }

                // Prints notifications for every reply that arrives, whatever its severity.
                ShowNotifications(reply);

            }
            catch(System.Web.Services.Protocols.SoapException error)
            {
                // Must stay ahead of the general catch, because C# rejects a specific catch placed
                // after a broader one.
                strResults = "Failed";

                List<string> lstField = new List<string>();

                lstField.Add("UserId");                  
                lstField.Add("Source");
                lstField.Add("ServiceType");
                lstField.Add("ExceptionType");
                lstField.Add("Message");
                lstField.Add("Exception");
                lstField.Add("DateCreated");

                List<string> lstValue = new List<string>();             

                lstValue.Add(UserId);
                lstValue.Add("CCMasterId: " + CCMasterId + "Fedex Shipping Library");
                lstValue.Add("Cancel Shipment");
                lstValue.Add("SoapException");
                if(error.InnerException == null)
                {
                    lstValue.Add("");
                }else
                {
                    lstValue.Add(error.InnerException.ToString());
                }
                
                // The SOAP fault detail is appended to the message, as empty text when the fault carries none.
                lstValue.Add(error.Message.ToString() + (error.Detail == null ? "" : " " + error.Detail.InnerText));
                lstValue.Add(DateTime.Now.ToString());  
                

                DBOperationsLibFile ClassDBOperationsLibFile = new DBOperationsLibFile();

                ClassDBOperationsLibFile.InsertInToDBSQLParams("TelteNexDev", "tblShippingLabelsExceptions", lstField, lstValue);

            }

            catch (System.Exception error)
            {
                strResults = "Failed";

                List<string> lstField = new List<string>();

                lstField.Add("UserId");                  
                lstField.Add("Source");
                lstField.Add("ServiceType");
                lstField.Add("ExceptionType");
                lstField.Add("Message");
                lstField.Add("Exception");
                lstField.Add("DateCreated");

                List<string> lstValue = new List<string>();

                lstValue.Add(UserId);
                lstValue.Add("CCMasterId: " + CCMasterId + "Fedex Shipping Library");
                lstValue.Add("Cancel Shipment");
                lstValue.Add("SoapException");
                if (error.InnerException == null)
                {
                    lstValue.Add("Inner Exception is null");
                }
                else
                {
                    lstValue.Add(error.InnerException.ToString());
                }

                lstValue.Add(error.Message.ToString());
                lstValue.Add(DateTime.Now.ToString());


                DBOperationsLibFile ClassDBOperationsLibFile = new DBOperationsLibFile();

                ClassDBOperationsLibFile.InsertInToDBSQLParams("TelteNexDev", "tblShippingLabelsExceptions", lstField, lstValue);
            }

            return strResults;

        }



        /// <summary>
        /// Values from pitfw are applied first. When usefile is True, the property file then
        /// overrides the key, password, account, meter and tracking number.
        /// </summary>
        private static DeleteShipmentWebReference.DeleteShipmentRequest CreateDeleteShipmentRequest()
        {
            DeleteShipmentWebReference.DeleteShipmentRequest request = new DeleteShipmentWebReference.DeleteShipmentRequest();

            //
            // WebAuthenticationDetail and ClientDetail are required for every Web Service transaction
            // 

            // WebAuthenticationDetail has a WebAuthenticationCredential child element. This contains the single most important security
            // piece of data in the entire exchange: Your API Key and Password
            request.WebAuthenticationDetail = new DeleteShipmentWebReference.WebAuthenticationDetail();
            request.WebAuthenticationDetail.UserCredential = new DeleteShipmentWebReference.WebAuthenticationCredential();

            request.WebAuthenticationDetail.UserCredential.Key = "YOUR_FEDEX_API_KEY";
            request.WebAuthenticationDetail.UserCredential.Password = "YOUR_FEDEX_API_PASSWORD";

            if (usePropertyFile())
            {
                request.WebAuthenticationDetail.UserCredential.Key = getProperty("key");
                request.WebAuthenticationDetail.UserCredential.Password = getProperty("password");
            }


            // ClientDetail contains the identifying information of the merchant sending
            // the transaction. This is supplied to FedEx when you register for an account/meter number;
            // you merely include it for us to pass back so that in case of issues, we can pinpoint your exact account that is
            // making the calls. This is a required element of every Web Service call
            request.ClientDetail = new DeleteShipmentWebReference.ClientDetail();

            request.ClientDetail.AccountNumber = ClientAccount;
            request.ClientDetail.MeterNumber = ClientMeterNumber;

            if (usePropertyFile())
            {
                request.ClientDetail.AccountNumber = getProperty("accountnumber");
                request.ClientDetail.MeterNumber = getProperty("meternumber");
            }

            // Every transaction has a TransactionDetail, and must include a merchant-supplied Transaction ID
            request.TransactionDetail = new DeleteShipmentWebReference.TransactionDetail();
            request.TransactionDetail.CustomerTransactionId = "***Delete Shipment Request using VC#***";

            // Every transaction has a Version element that identifies the WSDL revision level that is used for both the request and response
            request.Version = new DeleteShipmentWebReference.VersionId();

            //
            // Tracking Details
            //


            // Tracking Id is a child element of TrackingId
            request.TrackingId = new DeleteShipmentWebReference.TrackingId();
                
            // TrackingNumber holds the value of the tracking number you want to cancel.
            // TrackingIdType indicates the type of tracking number.
            request.TrackingId.TrackingIdType = DeleteShipmentWebReference.TrackingIdType.EXPRESS;
            // XmlSerializer omits an enum member from the request unless its matching Specified
            // flag is true.
            request.TrackingId.TrackingIdTypeSpecified = true;
            request.TrackingId.TrackingNumber = FedexTrackingNumber;

            if (usePropertyFile())
            {
                request.TrackingId.TrackingNumber = getProperty("trackingnumber");
            }
                

            //
            // Deletion Control
            // Indicates whether or not to cancel all packages within a shipment
            //

            request.DeletionControl = DeleteShipmentWebReference.DeletionControlType.DELETE_ALL_PACKAGES;


            return request;
        }

        //
        // The following methods are really just utility functions for displaying to the console

        private static void ShowNotifications(DeleteShipmentWebReference.ShipmentReply reply)
        {
            System.Console.WriteLine("Notifications");

            for (int i = 0; i < reply.Notifications.Length; i++)
            {
                DeleteShipmentWebReference.Notification notification = reply.Notifications[i];
                System.Console.WriteLine("Notification no. {0}", i);
                System.Console.WriteLine(" Severity: {0}", notification.Severity);
                System.Console.WriteLine(" Code: {0}", notification.Code);
                System.Console.WriteLine(" Message: {0}", notification.Message);
                System.Console.WriteLine(" Source: {0}", notification.Source);
            }
        }

        // Checks the property file; if its usefile entry is True, values are read from that file.
        static bool usePropertyFile()
        {
            // The comparison is case-sensitive, so "true" does not enable the file. A missing
            // entry returns "XXX", which also counts as off.
            return getProperty("usefile").Equals("True");
        }

        /// <summary>
        /// Returns the value from the first line of the form "name,value". For example, "key,abc"
        /// yields "abc" for "key". A line with a second comma has three fields and never matches.
        /// The file is reopened on every call.
        /// </summary>
        static string getProperty(string propertyname)
        {
            try
            {
                string FileLocationPath = "C:\\filepath\\filename.txt";


                if (File.Exists(FileLocationPath))
                {
                    StreamReader objStreamReader = new StreamReader(FileLocationPath);

                    do
                    {
                        // On an empty file ReadLine returns null, Split then throws, and the catch
                        // returns "XXX".
                        string[] rows = objStreamReader.ReadLine().Split(',');

                        if (rows[0].Equals(propertyname) && rows.Length == 2)
                        {
                            return rows[1];
                        }
                    } while (!objStreamReader.EndOfStream);
                }

                Console.WriteLine("Property {0} set to default 'XXX'", propertyname);
                return "XXX";


            }
            catch (Exception error)
            {
                Console.WriteLine("Property {0} set to default 'XXX'", propertyname);
                return "XXX";

            }
        }

    }
}
