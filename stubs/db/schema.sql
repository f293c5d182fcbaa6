-- Stands in for the SugarCRM server's MariaDB database (schemas `sugarcrm` and `evbevio`):
-- only the tables and columns that SugarRemote's SQL names, in their plainest form.
-- One block per table, tables in alphabetical order; append a column to its table's block.

CREATE DATABASE IF NOT EXISTS `sugarcrm` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `evbevio` CHARACTER SET utf8mb4;
USE `sugarcrm`;

CREATE TABLE IF NOT EXISTS `accounts` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `account_type` varchar(255),
  `billing_address_street` varchar(255),
  `billing_address_city` varchar(255),
  `billing_address_state` varchar(255),
  `billing_address_postalcode` varchar(255),
  `billing_address_country` varchar(255),
  `phone_office` varchar(255),
  `phone_fax` varchar(255),
  `phone_alternate` varchar(255),
  `website` varchar(255)
);

CREATE TABLE IF NOT EXISTS `accounts_contacts` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `contact_id` varchar(36),
  `account_id` varchar(36),
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `accounts_cstm` (
  `id_c` varchar(36) NOT NULL PRIMARY KEY,
  `reference_number_c` varchar(255),
  `is_customer_c` tinyint DEFAULT 0,
  `defaultconnectiontype_c` varchar(255),
  `poller_id_c` varchar(255),
  `phone_data_c` varchar(255),
  `phone_data_extension_c` varchar(255),
  `phone_mobile_c` varchar(255),
  `phone_mobile_name_c` varchar(255),
  `phone_pager_c` varchar(255),
  `phone_pager_name_c` varchar(255),
  `phone_alternate_name_c` varchar(255),
  `server_logon_name_c` varchar(255),
  `server_logon_password_c` varchar(255),
  `administrator_password_c` varchar(255),
  `ftp_logon_name_c` varchar(255),
  `ftp_logon_password_c` varchar(255),
  `anydeskid_c` varchar(255),
  `anydeskpassword_c` varchar(255),
  `vnc_port_c` varchar(255),
  `vnc_logon_password_c` varchar(255),
  `teamviewer_id_c` varchar(255),
  `teamviewer_password_c` varchar(255),
  `rustdesk_id_c` varchar(255),
  `rustdesk_password_c` varchar(255),
  `logmein_address_c` varchar(255),
  `logmein_name_c` varchar(255),
  `logmein_password_c` varchar(255),
  `highspeed_internet_number_c` varchar(255),
  `highspeed_internet_numbers_c` varchar(255),
  `highspeed_internet_numberw_c` varchar(255),
  `internet_dns_c` varchar(255),
  `internet_dnss_c` varchar(255),
  `internet_dnsw_c` varchar(255),
  `internet_ip_address_c` varchar(255),
  `internet_ip_addresss_c` varchar(255),
  `internet_ip_addressw_c` varchar(255),
  `internet_logon_name_c` varchar(255),
  `internet_logon_names_c` varchar(255),
  `internet_logon_namew_c` varchar(255),
  `internet_logon_password_c` varchar(255),
  `internet_logon_passwords_c` varchar(255),
  `internet_logon_passwordw_c` varchar(255),
  `internet_memo_c` text,
  `internet_domain_name_c` varchar(255),
  `internet_domain_names_c` varchar(255),
  `internet_domain_namew_c` varchar(255)
);

CREATE TABLE IF NOT EXISTS `calls` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `date_start` datetime,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `created_by` varchar(36),
  `parent_type` varchar(255),
  `parent_id` varchar(36),
  `contact_id` varchar(36),
  `account_id` varchar(36),
  `phone_number` varchar(255),
  `direction` varchar(255),
  `status` varchar(255),
  `description` text
);

CREATE TABLE IF NOT EXISTS `cases` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `case_number` int,
  `account_id` varchar(36),
  `status` varchar(255),
  `priority` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `description` text
);

CREATE TABLE IF NOT EXISTS `contacts` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `title` varchar(255),
  `first_name` varchar(255),
  `last_name` varchar(255),
  `phone_work` varchar(255),
  `phone_mobile` varchar(255),
  `phone_home` varchar(255),
  `phone_other` varchar(255),
  `phone_fax` varchar(255),
  `assistant_phone` varchar(255)
);

CREATE TABLE IF NOT EXISTS `contacts_cstm` (
  `id_c` varchar(36) NOT NULL PRIMARY KEY,
  `phone_extention_c` varchar(255),
  `contact_ip_address_c` varchar(255),
  `internet_ip_address_c` varchar(255),
  `defaultconnectiontype_c` varchar(255),
  `windows_logon_name_c` varchar(255),
  `windows_logon_password_c` varchar(255),
  `anydeskid_c` varchar(255),
  `anydeskpassword_c` varchar(255),
  `teamviewer_id_c` varchar(255),
  `teamviewer_password_c` varchar(255),
  `rustdesk_id_c` varchar(255),
  `rustdesk_password_c` varchar(255),
  `logmein_address_c` varchar(255),
  `logmein_name_c` varchar(255),
  `logmein_password_c` varchar(255)
);

CREATE TABLE IF NOT EXISTS `documents` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `document_name` varchar(255),
  `description` text,
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `email_addr_bean_rel` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `email_address_id` varchar(36),
  `bean_id` varchar(36),
  `bean_module` varchar(255),
  `primary_address` tinyint DEFAULT 0,
  `date_created` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `email_addresses` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `email_address` varchar(255),
  `email_address_caps` varchar(255),
  `date_created` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `gr_addon_versions` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `major` int,
  `minor` int,
  `build` int,
  `revision` int,
  `file_to_download` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `gr_connection_history` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `parent_type` varchar(255),
  `parent_id` varchar(36),
  `selected_protocol` varchar(255),
  `account_id_c` varchar(36)
);

CREATE TABLE IF NOT EXISTS `gr_corporations` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `pollerid` varchar(255)
);

CREATE TABLE IF NOT EXISTS `gr_corporations_accounts_c` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0,
  `gr_corporations_accountsgr_corporations_ida` varchar(36),
  `gr_corporations_accountsaccounts_idb` varchar(36)
);

CREATE TABLE IF NOT EXISTS `gr_knowledge` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36)
);

CREATE TABLE IF NOT EXISTS `gr_knowledge_documents_c` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0,
  `gr_knowledge_documentsgr_knowledge_ida` varchar(36),
  `gr_knowledge_documentsdocuments_idb` varchar(36)
);

CREATE TABLE IF NOT EXISTS `gr_misc_descriptors` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `gr_miscellaneous` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `modified_user_id` varchar(36),
  `created_by` varchar(36),
  `description` text,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36),
  `value_1` varchar(255),
  `value_2` varchar(255),
  `value_3` varchar(255)
);

CREATE TABLE IF NOT EXISTS `gr_miscellaneous_accounts_c` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0,
  `gr_miscellaneous_accountsaccounts_ida` varchar(36),
  `gr_miscellaneous_accountsgr_miscellaneous_idb` varchar(36)
);

CREATE TABLE IF NOT EXISTS `project_task` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `name` varchar(255),
  `status` varchar(255),
  `percent_complete` int,
  `priority` varchar(255),
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0,
  `assigned_user_id` varchar(36)
);

CREATE TABLE IF NOT EXISTS `users` (
  `id` varchar(36) NOT NULL PRIMARY KEY,
  `user_name` varchar(255),
  `user_hash` varchar(255),
  `first_name` varchar(255),
  `last_name` varchar(255),
  `status` varchar(255),
  `is_admin` tinyint DEFAULT 0,
  `date_entered` datetime,
  `date_modified` datetime,
  `deleted` tinyint DEFAULT 0
);

USE `evbevio`;

CREATE TABLE IF NOT EXISTS `tblanydesk` (
  `ID` int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `DateCreated` datetime,
  `AnyDeskID` varchar(255),
  `AnyDeskName` varchar(255),
  `AnyDeskLocation` varchar(255),
  `ComputerName` varchar(255),
  `IpAddress` varchar(255),
  `CurrentUser` varchar(255),
  `Domain` varchar(255),
  `OS` varchar(255)
);
