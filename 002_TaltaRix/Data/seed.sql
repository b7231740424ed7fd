-- Rows a fresh TaltaRix database needs before any form can write them (MySQL branch).
-- Each block inserts only into an empty table, so the file can be loaded again.
SET NAMES utf8mb4;

-- The program user for the first login (Frm_login lists Personcode rows with Prguser='Y'
-- and compares Passwords as plain text). Log in as "ADMIN : Administrator", password admin.
INSERT INTO Personcode (Personcode, Persontitle, Personname, Personnickname, Depart, Positions,
  Personaddr1, Personaddr2, Personlawaddr1, Personlawaddr2, Personmail, Prguser, Passwords)
SELECT 'ADMIN', '', 'Administrator', '', '', '', '', '', '', '', '', 'Y', 'admin'
FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Personcode);

-- The one company row. Frm_login.SetCompany reads every column into the globals (a NULL would
-- stop the login): running document numbers on with 5 digits (Runningdoc/Runningdigit),
-- VAT 7 %, tax setting 1, bill layout 1, program log kept 15 days, job process off.
INSERT INTO Company (Companyname, CompanySname, CompanyBranchcode, Companyaddr1,
  Companyaddr2, Companytel, Companyfax, Companytax, Companyreg, Companymail, Companyweb, Taxrate,
  Runningdoc, Runningdigit, ClearText, Settax, Datebegin, Printbilltype, Printservicebilltype,
  Setbarcode, Cashdrawer, Comportno, Seekauto, Logclear, Jobprocess, Billtaxfile, Billtmpfile,
  Servicetaxfile, Servicetmpfile)
SELECT 'บริษัท ของท่าน จำกัด', 'บริษัทของท่าน', '00000', '', '', '', '', '', '', '', '', 7,
  'Y', '5', 'Y', '1', '2024-01-01', '1', '1', 'N', 'N', 'COM1', 'Y', 15, 'N', '', '', '', ''
FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Company);

-- The one Docno row: prefix (…ref) and last number used (…run) per document type; a new
-- document gets prefix & RunDigit(run + 1), e.g. JB00001 (Frm_docno edits them).
INSERT INTO Docno (
  Ardocref, Ardocrun, Apdocref, Apdocrun, Stcoderef, Stcoderun,
  Personcoderef, Personcoderun, Saledocref, Saledocrun, Tempdocref, Tempdocrun,
  Taxdocref, Taxdocrun, Servicedocref, Servicedocrun, Servicetempdocref, Servicetempdocrun,
  Servicetaxdocref, Servicetaxdocrun, Jobnodocref, Jobnodocrun, Presaledocref, Presaledocrun,
  Recvdocref, Recvdocrun, Podocref, Podocrun, Opendocref, Opendocrun,
  Analysisdocref, Analysisdocrun, Canceljobdocref, Canceljobdocrun, Adjustdocref, Adjustdocrun,
  Camedocref, Camedocrun, Camebackdocref, Camebackdocrun, Toolcoderef, Toolcoderun,
  Recvtooldocref, Recvtooldocrun, Opentooldocref, Opentooldocrun, Returntooldocref, Returntooldocrun,
  Calldocref, Calldocrun, EAdocref, EAdocrun, PDdocref, PDdocrun,
  RCdocref, RCdocrun, Cardnoref, Cardnorun)
SELECT
  'AR', 0, 'AP', 0, 'ST', 0,
  'EM', 0, 'SL', 0, 'TR', 0,
  'TX', 0, 'SV', 0, 'SR', 0,
  'SX', 0, 'JB', 0, 'QT', 0,
  'RV', 0, 'PO', 0, 'OP', 0,
  'AN', 0, 'CJ', 0, 'AD', 0,
  'CM', 0, 'CB', 0, 'TL', 0,
  'RT', 0, 'OT', 0, 'RN', 0,
  'CL', 0, 'EA', 0, 'PD', 0,
  'RC', 0, 'SC', 0
FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Docno);

-- The program's forms, listed by Frm_permission (Formname and its caption in TH/EN/OT).
-- Permission stays empty: OpenPermission and the forms allow everything without a row.
CREATE TEMPORARY TABLE SeedFormlist LIKE Formlist;
INSERT INTO SeedFormlist (Formname, FormtextTH, FormtextEN, FormtextOT) VALUES
  ('Frm_EA', 'บันทึกการกำหนดช่างทำงาน', 'Assign technicians to jobs', 'Assign technicians to jobs'),
  ('Frm_PD', 'บันทึกการเริ่มงานของช่าง', 'Technicians start work', 'Technicians start work'),
  ('Frm_RC', 'บันทึกงานซ่อมเสร็จของช่าง', 'Repair completed', 'Repair completed'),
  ('Frm_adjust', 'บันทึกใบคืน สินค้า/อะไหล่', 'Return goods/parts', 'Return goods/parts'),
  ('Frm_apcode', 'บันทึกรหัสผู้จำหน่าย', 'Suppliers', 'Suppliers'),
  ('Frm_apgroupcode', 'บันทึกรหัสกลุ่มผู้จำหน่าย', 'Supplier groups', 'Supplier groups'),
  ('Frm_arcode', 'บันทึกรหัสลูกค้า', 'Customers', 'Customers'),
  ('Frm_argroupcode', 'บันทึกรหัสกลุ่มลูกค้า', 'Customer groups', 'Customer groups'),
  ('Frm_backup', 'สำรองและกู้คืนฐานข้อมูล', 'Backup and restore database', 'Backup and restore database'),
  ('Frm_box', 'บันทึกรหัสกล่องที่เก็บสินค้า/อะไหล่', 'Storage boxes', 'Storage boxes'),
  ('Frm_brandcode', 'บันทึกรหัสยี่ห้อสินค้า/อะไหล่', 'Brands', 'Brands'),
  ('Frm_calling', 'บันทึกการแจ้งลูกค้า', 'Customer notification', 'Customer notification'),
  ('Frm_came', 'บันทึกการส่งเคลม สินค้า/อะไหล่', 'Send goods/parts for claim', 'Send goods/parts for claim'),
  ('Frm_cameback', 'บันทึกการรับ สินค้า/อะไหล่ จากการเคลม', 'Receive goods/parts from claim', 'Receive goods/parts from claim'),
  ('Frm_cancelcode', 'บันทึกรหัสเหตุผลการยกเลิกใบรับงาน', 'Job cancel reasons', 'Job cancel reasons'),
  ('Frm_canceljob', 'บันทึกการยกเลิกใบรับงานซ่อม', 'Cancel repair job', 'Cancel repair job'),
  ('Frm_carcode', 'บันทึกรหัสรถบริการ', 'Service vehicles', 'Service vehicles'),
  ('Frm_channel', 'บันทึกรหัสช่องที่เก็บสินค้า/อะไหล่', 'Storage channels', 'Storage channels'),
  ('Frm_company', 'ข้อมูลบริษัท', 'Company', 'Company'),
  ('Frm_docno', 'ตั้งค่าเลขที่เอกสาร', 'Document numbers', 'Document numbers'),
  ('Frm_errorcode', 'บันทึกรหัสอาการเสีย', 'Fault codes', 'Fault codes'),
  ('Frm_job', 'บันทึกใบรับงานซ่อม', 'Repair job', 'Repair job'),
  ('Frm_jobbill', 'บันทึกใบเสร็จรับเงินค่าซ่อม', 'Repair bill', 'Repair bill'),
  ('Frm_layer', 'บันทึกรหัสชั้นที่เก็บสินค้า/อะไหล่', 'Storage layers', 'Storage layers'),
  ('Frm_locationcode', 'บันทึกรหัสคลังสินค้า/อะไหล่', 'Warehouses', 'Warehouses'),
  ('Frm_login', 'เข้าสู่ระบบ', 'Program login', 'Program login'),
  ('Frm_machinelocationcode', 'บันทึกรหัสสถานที่เก็บเครื่อง', 'Machine storage locations', 'Machine storage locations'),
  ('Frm_open', 'บันทึกการเบิกสินค้า / อะไหล่', 'Issue goods/parts', 'Issue goods/parts'),
  ('Frm_opentool', 'บันทึกใบเบิกเครื่องมือ', 'Issue tools', 'Issue tools'),
  ('Frm_pdcode', 'บันทึกรหัสกลุ่มผลิตภัณฑ์', 'Product groups', 'Product groups'),
  ('Frm_permission', 'กำหนดสิทธิ์การใช้งานโปรแกรม', 'User permissions', 'User permissions'),
  ('Frm_personcode', 'บันทึกรหัสพนักงาน', 'Employees', 'Employees'),
  ('Frm_po', 'บันทึกการสั่งซื้อสินค้า/อะไหล่', 'Purchase order', 'Purchase order'),
  ('Frm_presale', 'บันทึกใบเสนอราคาการซ่อม', 'Repair quotation', 'Repair quotation'),
  ('Frm_programlog', 'บันทึกการใช้งานโปรแกรม', 'Program transaction log', 'Program transaction log'),
  ('Frm_recv', 'บันทึกใบรับสินค้า / อะไหล่', 'Goods receipt', 'Goods receipt'),
  ('Frm_recvtool', 'บันทึกใบรับเครื่องมือ', 'Receive tools', 'Receive tools'),
  ('Frm_repadjust', 'รายงานข้อมูลใบคืน สินค้า/อะไหล่', 'Return report', 'Return report'),
  ('Frm_repairposition', 'บันทึกรหัสตำแหน่งที่ซ่อม', 'Repair positions', 'Repair positions'),
  ('Frm_repanalysis', 'รายงานเชิงวิเคราะห์', 'Analysis reports', 'Analysis reports'),
  ('Frm_repapcode', 'รายงานข้อมูลผู้จำหน่าย', 'Supplier reports', 'Supplier reports'),
  ('Frm_reparcode', 'รายงานข้อมูลพื้นฐานลูกค้า', 'Customer reports', 'Customer reports'),
  ('Frm_repcame', 'รายงานข้อมูลการส่งเครม สินค้า/อะไหล่', 'Claim sent reports', 'Claim sent reports'),
  ('Frm_repcameback', 'รายงานข้อมูลการรับ สินค้า/อะไหล่ จากการเคลม', 'Claim returned reports', 'Claim returned reports'),
  ('Frm_repcanceljob', 'รายงานข้อมูลการยกเลิกใบรับงาน', 'Cancelled job reports', 'Cancelled job reports'),
  ('Frm_repjob', 'รายงานรายละเอียดข้อมูลใบรับงาน', 'Repair job detail reports', 'Repair job detail reports'),
  ('Frm_repjobbill', 'รายงานข้อมูลใบเสร็จรับเงินค่าซ่อม', 'Repair bill reports', 'Repair bill reports'),
  ('Frm_repjobtotal', 'รายงานสรุปข้อมูลใบรับงาน', 'Repair job summary reports', 'Repair job summary reports'),
  ('Frm_repopen', 'รายงานข้อมูลใบเบิก สินค้า/อะไหล่', 'Issue reports', 'Issue reports'),
  ('Frm_repopentool', 'รายงานข้อมูลการเบิกเครื่องมือ', 'Tool issue reports', 'Tool issue reports'),
  ('Frm_reppo', 'รายงานสรุปข้อมูลใบสั่งซื้อ', 'Purchase order reports', 'Purchase order reports'),
  ('Frm_reppresale', 'รายงานสรุปข้อมูลใบเสนอราคา', 'Quotation reports', 'Quotation reports'),
  ('Frm_reprecv', 'รายงานข้อมูลการรับสินค้า/อะไหล่', 'Goods receipt reports', 'Goods receipt reports'),
  ('Frm_reprecvtool', 'รายงานข้อมูลการรับเครื่องมือ', 'Tool receipt reports', 'Tool receipt reports'),
  ('Frm_repreturntool', 'รายงานข้อมูลการคืนเครื่องมือ', 'Tool return reports', 'Tool return reports'),
  ('Frm_repsale', 'รายงานข้อมูลการขายสินค้า / อะไหล่', 'Sales reports', 'Sales reports'),
  ('Frm_repservicecard', 'รายงานการ์ดบริการ', 'Service card reports', 'Service card reports'),
  ('Frm_repstock', 'รายงานข้อมูลสินค้า/อะไหล่ คงเหลือ', 'Stock reports', 'Stock reports'),
  ('Frm_reptool', 'รายงานสต็อกเครื่องมือคงเหลือ', 'Tool stock reports', 'Tool stock reports'),
  ('Frm_returntool', 'บันทึกใบคืนเครื่องมือ', 'Return tools', 'Return tools'),
  ('Frm_sale', 'บันทึกการขายสินค้า', 'Sale', 'Sale'),
  ('Frm_servicecard', 'บันทึกการ์ดบริการ', 'Service card', 'Service card'),
  ('Frm_showanalysis', 'แดชบอร์ด', 'Dashboard', 'Dashboard'),
  ('Frm_stcode', 'บันทึกรหัสสินค้า/อะไหล่', 'Goods/parts', 'Goods/parts'),
  ('Frm_stgroupcode', 'บันทึกรหัสกลุ่มสินค้า/อะไหล่', 'Goods/parts groups', 'Goods/parts groups'),
  ('Frm_substatuscode', 'บันทึกรหัสสถานะงานย่อย', 'Job sub-status codes', 'Job sub-status codes'),
  ('Frm_toolcode', 'บันทึกรหัสเครื่องมือ', 'Tools', 'Tools');
INSERT INTO Formlist (Formname, FormtextTH, FormtextEN, FormtextOT)
SELECT s.Formname, s.FormtextTH, s.FormtextEN, s.FormtextOT FROM SeedFormlist s
WHERE NOT EXISTS (SELECT 1 FROM Formlist f WHERE f.Formname = s.Formname);
DROP TEMPORARY TABLE SeedFormlist;
