-- Stands in for the SugarCRM server's data: a small sample set for starting SugarRemote.
-- Sign in as user `demo`, password `demo123` (users.user_hash = MD5 of the password).
USE `sugarcrm`;

INSERT INTO `users` (`id`, `user_name`, `user_hash`, `first_name`, `last_name`, `status`, `is_admin`, `date_entered`, `deleted`) VALUES
 ('11111111-1111-1111-1111-111111111111', 'demo', MD5('demo123'), 'Dana', 'Demo', 'Active', 1, '2024-01-01 08:00:00', 0),
 ('22222222-2222-2222-2222-222222222222', 'tech2', MD5('tech2pass'), 'Terry', 'Tech', 'Active', 0, '2024-01-01 08:00:00', 0);

INSERT INTO `gr_corporations` (`id`, `name`, `pollerid`, `date_entered`, `deleted`) VALUES
 ('c0000000-0000-0000-0000-000000000001', 'Northwind Holdings', 'POLL-1', '2024-01-02 09:00:00', 0);

INSERT INTO `accounts` (`id`, `name`, `account_type`, `billing_address_street`, `billing_address_city`, `billing_address_state`, `billing_address_postalcode`, `billing_address_country`, `phone_office`, `phone_fax`, `phone_alternate`, `website`, `description`, `date_entered`, `deleted`) VALUES
 ('a0000000-0000-0000-0000-000000000001', 'Northwind Bakery', 'Customer', '1 Main St', 'Springfield', 'ON', 'K1A 0A1', 'Canada', '555-0101', '555-0102', '555-0103', '127.0.0.1', 'Bakery head office', '2024-01-02 09:00:00', 0),
 ('a0000000-0000-0000-0000-000000000002', 'Northwind Cafe', 'Customer', '2 King St', 'Springfield', 'ON', 'K1A 0A2', 'Canada', '555-0201', '', '', '127.0.0.1', 'Cafe branch', '2024-01-02 09:00:00', 0);

INSERT INTO `accounts_cstm` (`id_c`, `reference_number_c`, `is_customer_c`, `defaultconnectiontype_c`, `server_logon_name_c`, `server_logon_password_c`, `anydeskid_c`, `anydeskpassword_c`, `teamviewer_id_c`, `teamviewer_password_c`, `rustdesk_id_c`, `rustdesk_password_c`, `internet_ip_address_c`, `phone_data_c`, `phone_mobile_c`, `phone_pager_c`, `internet_memo_c`) VALUES
 ('a0000000-0000-0000-0000-000000000001', 'NW-001', 1, 'AnyDesk', 'administrator', 'BakeryPass1', '123456789', 'AnyPass1', '987654321', 'TvPass1', '111222333', 'RdPass1', '127.0.0.1', '555-0104', '555-0105', '', 'Router in back office'),
 ('a0000000-0000-0000-0000-000000000002', 'NW-002', 1, 'RemoteDesktop', 'cafeadmin', 'CafePass2', '223344556', 'AnyPass2', '', '', '', '', '127.0.0.1', '', '', '', '');

INSERT INTO `gr_corporations_accounts_c` (`id`, `date_modified`, `deleted`, `gr_corporations_accountsgr_corporations_ida`, `gr_corporations_accountsaccounts_idb`) VALUES
 ('ca000000-0000-0000-0000-000000000001', '2024-01-02 09:00:00', 0, 'c0000000-0000-0000-0000-000000000001', 'a0000000-0000-0000-0000-000000000001'),
 ('ca000000-0000-0000-0000-000000000002', '2024-01-02 09:00:00', 0, 'c0000000-0000-0000-0000-000000000001', 'a0000000-0000-0000-0000-000000000002');

INSERT INTO `contacts` (`id`, `title`, `first_name`, `last_name`, `phone_work`, `phone_mobile`, `phone_home`, `phone_other`, `phone_fax`, `description`, `date_entered`, `deleted`) VALUES
 ('b0000000-0000-0000-0000-000000000001', 'Owner', 'Olivia', 'Baker', '555-0111', '555-0112', '555-0113', '', '', 'Owner of the bakery', '2024-01-02 09:00:00', 0),
 ('b0000000-0000-0000-0000-000000000002', 'Manager', 'Mark', 'Miller', '555-0121', '555-0122', '', '555-0123', '', '', '2024-01-02 09:00:00', 0),
 ('b0000000-0000-0000-0000-000000000003', 'Barista', 'Chloe', 'O''Neil', '555-0211', '555-0212', '', '', '', '', '2024-01-02 09:00:00', 0);

INSERT INTO `contacts_cstm` (`id_c`, `phone_extention_c`, `contact_ip_address_c`, `internet_ip_address_c`, `defaultconnectiontype_c`, `windows_logon_name_c`, `windows_logon_password_c`, `anydeskid_c`, `anydeskpassword_c`, `teamviewer_id_c`, `rustdesk_id_c`) VALUES
 ('b0000000-0000-0000-0000-000000000001', '12', '127.0.0.1', '127.0.0.1', 'AnyDesk', 'obaker', 'OliviaPass', '445566778', 'OliviaAny', '', ''),
 ('b0000000-0000-0000-0000-000000000002', '', '127.0.0.1', '127.0.0.1', 'RemoteDesktop', 'mmiller', 'MarkPass', '556677889', '', '', '777888999'),
 ('b0000000-0000-0000-0000-000000000003', '', '127.0.0.1', '127.0.0.1', 'AnyDesk', 'coneil', 'ChloePass', '667788990', 'ChloeAny', '', '');

INSERT INTO `accounts_contacts` (`id`, `contact_id`, `account_id`, `date_modified`, `deleted`) VALUES
 ('ac000000-0000-0000-0000-000000000001', 'b0000000-0000-0000-0000-000000000001', 'a0000000-0000-0000-0000-000000000001', '2024-01-02 09:00:00', 0),
 ('ac000000-0000-0000-0000-000000000002', 'b0000000-0000-0000-0000-000000000002', 'a0000000-0000-0000-0000-000000000001', '2024-01-02 09:00:00', 0),
 ('ac000000-0000-0000-0000-000000000003', 'b0000000-0000-0000-0000-000000000003', 'a0000000-0000-0000-0000-000000000002', '2024-01-02 09:00:00', 0);

INSERT INTO `email_addresses` (`id`, `email_address`, `email_address_caps`, `deleted`) VALUES
 ('e0000000-0000-0000-0000-000000000001', 'olivia@example.com', 'OLIVIA@EXAMPLE.COM', 0);
INSERT INTO `email_addr_bean_rel` (`id`, `email_address_id`, `bean_id`, `bean_module`, `primary_address`, `deleted`) VALUES
 ('eb000000-0000-0000-0000-000000000001', 'e0000000-0000-0000-0000-000000000001', 'b0000000-0000-0000-0000-000000000001', 'Contacts', 1, 0);

INSERT INTO `gr_connection_history` (`id`, `name`, `date_entered`, `date_modified`, `modified_user_id`, `created_by`, `deleted`, `assigned_user_id`, `parent_type`, `parent_id`, `selected_protocol`, `account_id_c`) VALUES
 ('d0000000-0000-0000-0000-000000000001', 'Click To View', '2024-03-01 14:00:00', '2024-03-01 14:00:00', '11111111-1111-1111-1111-111111111111', '11111111-1111-1111-1111-111111111111', 0, '11111111-1111-1111-1111-111111111111', 'Accounts', 'a0000000-0000-0000-0000-000000000001', 'P08', 'a0000000-0000-0000-0000-000000000001'),
 ('d0000000-0000-0000-0000-000000000002', 'Click To View', '2024-03-02 15:30:00', '2024-03-02 15:30:00', '11111111-1111-1111-1111-111111111111', '11111111-1111-1111-1111-111111111111', 0, '11111111-1111-1111-1111-111111111111', 'Contacts', 'b0000000-0000-0000-0000-000000000002', 'P00', 'a0000000-0000-0000-0000-000000000001'),
 ('d0000000-0000-0000-0000-000000000003', 'Click To View', '2024-03-03 10:15:00', '2024-03-03 10:15:00', '22222222-2222-2222-2222-222222222222', '22222222-2222-2222-2222-222222222222', 0, '22222222-2222-2222-2222-222222222222', 'Accounts', 'a0000000-0000-0000-0000-000000000002', 'P03', 'a0000000-0000-0000-0000-000000000002');

INSERT INTO `gr_misc_descriptors` (`id`, `name`, `deleted`) VALUES
 ('f0000000-0000-0000-0000-000000000001', 'Router', 0),
 ('f0000000-0000-0000-0000-000000000002', 'Printer', 0);

INSERT INTO `gr_miscellaneous` (`id`, `name`, `date_entered`, `date_modified`, `deleted`, `assigned_user_id`, `value_1`, `value_2`, `value_3`) VALUES
 ('90000000-0000-0000-0000-000000000001', 'Router', '2024-01-03 09:00:00', '2024-01-03 09:00:00', 0, '11111111-1111-1111-1111-111111111111', '192.168.1.1', 'admin', 'RouterPass'),
 ('90000000-0000-0000-0000-000000000002', 'Printer', '2024-01-03 09:00:00', '2024-01-03 09:00:00', 0, '11111111-1111-1111-1111-111111111111', '192.168.1.50', 'HP LaserJet', '');

INSERT INTO `gr_miscellaneous_accounts_c` (`id`, `date_modified`, `deleted`, `gr_miscellaneous_accountsaccounts_ida`, `gr_miscellaneous_accountsgr_miscellaneous_idb`) VALUES
 ('9a000000-0000-0000-0000-000000000001', '2024-01-03 09:00:00', 0, 'a0000000-0000-0000-0000-000000000001', '90000000-0000-0000-0000-000000000001'),
 ('9a000000-0000-0000-0000-000000000002', '2024-01-03 09:00:00', 0, 'a0000000-0000-0000-0000-000000000002', '90000000-0000-0000-0000-000000000002');

INSERT INTO `gr_knowledge` (`id`, `name`, `description`, `date_entered`, `deleted`) VALUES
 ('k0000000-0000-0000-0000-000000000001', 'Reset a router', 'Hold the reset button for 10 seconds.', '2024-01-04 09:00:00', 0),
 ('k0000000-0000-0000-0000-000000000002', 'Printer offline', 'Power cycle the printer, then re-add it.', '2024-01-05 09:00:00', 0);
INSERT INTO `documents` (`id`, `document_name`, `description`, `deleted`) VALUES
 ('0d000000-0000-0000-0000-000000000001', 'router-manual.pdf', 'Router manual', 0);
INSERT INTO `gr_knowledge_documents_c` (`id`, `date_modified`, `deleted`, `gr_knowledge_documentsgr_knowledge_ida`, `gr_knowledge_documentsdocuments_idb`) VALUES
 ('kd000000-0000-0000-0000-000000000001', '2024-01-04 09:00:00', 0, 'k0000000-0000-0000-0000-000000000001', '0d000000-0000-0000-0000-000000000001');

INSERT INTO `gr_addon_versions` (`id`, `name`, `major`, `minor`, `build`, `revision`, `file_to_download`, `deleted`) VALUES
 ('ad000000-0000-0000-0000-000000000001', 'SugarRemote', 1, 0, 0, 0, 'SugarRemote_Install.exe', 0);

INSERT INTO `calls` (`id`, `name`, `date_entered`, `date_start`, `deleted`, `assigned_user_id`, `created_by`, `parent_type`, `parent_id`, `contact_id`, `account_id`, `phone_number`, `direction`, `status`, `description`) VALUES
 ('ce000000-0000-0000-0000-000000000001', 'Olivia Baker', '2024-03-04 11:00:00', '2024-03-04 11:00:00', 0, '11111111-1111-1111-1111-111111111111', '11111111-1111-1111-1111-111111111111', 'Accounts', 'a0000000-0000-0000-0000-000000000001', 'b0000000-0000-0000-0000-000000000001', 'a0000000-0000-0000-0000-000000000001', '5550112', 'Outbound', 'Held', ''),
 ('ce000000-0000-0000-0000-000000000002', 'Northwind Cafe', '2024-03-05 13:00:00', '2024-03-05 13:00:00', 0, '11111111-1111-1111-1111-111111111111', '11111111-1111-1111-1111-111111111111', 'Accounts', 'a0000000-0000-0000-0000-000000000002', NULL, 'a0000000-0000-0000-0000-000000000002', '5550201', 'Outbound', 'Held', '');

INSERT INTO `cases` (`id`, `name`, `case_number`, `account_id`, `status`, `priority`, `date_entered`, `date_modified`, `deleted`, `assigned_user_id`, `description`) VALUES
 ('c5000000-0000-0000-0000-000000000001', 'Printer not printing', 1001, 'a0000000-0000-0000-0000-000000000001', 'Open_New', 'P2', '2024-03-06 09:00:00', '2024-03-06 09:00:00', 0, '11111111-1111-1111-1111-111111111111', 'Jams on every page'),
 ('c5000000-0000-0000-0000-000000000002', 'Slow internet', 1002, 'a0000000-0000-0000-0000-000000000002', 'Closed_Closed', 'P3', '2024-03-07 09:00:00', '2024-03-08 09:00:00', 0, '11111111-1111-1111-1111-111111111111', '');

INSERT INTO `project_task` (`id`, `name`, `status`, `percent_complete`, `priority`, `date_entered`, `date_modified`, `deleted`, `assigned_user_id`) VALUES
 ('7a000000-0000-0000-0000-000000000001', 'Replace bakery router', 'In Progress', 50, 'High', '2024-03-09 09:00:00', '2024-03-09 09:00:00', 0, '11111111-1111-1111-1111-111111111111'),
 ('7a000000-0000-0000-0000-000000000002', 'Install cafe printer', 'Not Started', 0, 'Medium', '2024-03-10 09:00:00', '2024-03-10 09:00:00', 0, '11111111-1111-1111-1111-111111111111');

USE `evbevio`;

INSERT INTO `tblanydesk` (`DateCreated`, `AnyDeskID`, `AnyDeskName`, `AnyDeskLocation`, `ComputerName`, `IpAddress`, `CurrentUser`, `Domain`, `OS`) VALUES
 ('2024-03-01 08:00:00', '123456789', 'bakery-pc', 'Springfield', 'BAKERY-PC', '127.0.0.1', 'obaker', 'NORTHWIND', 'Windows 10'),
 ('2024-03-02 08:00:00', '223344556', 'cafe-pc', 'Springfield', 'CAFE-PC', '127.0.0.1', 'ccooper', 'NORTHWIND', 'Windows 11');
