-- A few rows per table for the MariaDB stand-in, enough to try every screen.
USE dbo;
INSERT INTO system_version VALUES ('1.0.0.0');
INSERT INTO bank VALUES (1, 'Commercial Bank'), (2, 'City Bank');
INSERT INTO currency VALUES (1, 'USD'), (2, 'EUR');
INSERT INTO cash_category_ehi VALUES (1, 'Sales'), (2, 'Office');
INSERT INTO Tranfer_type_ehi VALUES (1, 'Cash'), (2, 'Bank Transfer');
INSERT INTO opaning_bal_ehi (book_id, bank_id, amount) VALUES (1, 1, 5000.00), (1, 2, 1000.00);
INSERT INTO bank_book_ehi (cdate, cat_id, bank_id, tranfer_type_id, bank_ref, cash_methord, amount, note, val, req) VALUES
  ('2025-01-05', 1, 1, 2, 'BR-1001', 1, 2000.00, 'Tour payment', 1, 0),
  ('2025-01-10', 2, 1, 1, 'BR-1002', 0, 500.00, 'Office rent', 1, 1),
  ('2025-02-03', 1, 1, 2, 'BR-1003', 1, 750.00, 'Excursion sales', 1, 0),
  ('2025-02-04', 2, 1, 1, 'BR-1004', 0, 100.00, 'Cancelled fuel', 0, 0);
INSERT INTO excursion VALUES (1, 'City Tour'), (2, 'Desert Safari');
INSERT INTO transfertype VALUES (1, 'Shared'), (2, 'Private');
INSERT INTO city VALUES (1, 'Hurghada'), (2, 'Makadi');
INSERT INTO hotel VALUES (1, 'Sea Star', 1, 501), (2, 'Palm Resort', 2, 502);
INSERT INTO pricezone VALUES (1, 'Zone A'), (2, 'Zone B');
INSERT INTO pricezoneallocation (city, pricezone) VALUES (1, 1), (2, 2);
INSERT INTO rate (excursion, tranfertype, currency, pricezone, price, val) VALUES
  (1, 1, 1, 1, 40.00, 1), (1, 1, 1, 2, 45.00, 1), (2, 1, 1, 1, 60.00, 1);
INSERT INTO agent VALUES (1, 'Sun Travel', 301), (2, 'Blue Sky', 302);
INSERT INTO users VALUES (1, 'Ahmed'), (2, 'Sara');
INSERT INTO status_c VALUES (0, 'Cancel'), (1, 'Confirmed'), (2, 'Pending');
INSERT INTO onlineselling (val, exdate, guide, cliantrefno, localrefno, ticketno, agent, clientname, adult, child, infant,
  excursion, hotel, roomno, transfertype, whatsappno, put, currency, price, discountgivenuser, dpercentage, dvalue,
  damount, sellingprice, note, cashcollected) VALUES
  (1, '2025-03-01', 1, '7001', '9001', 'T1', 1, 'MR.SMITH', 2, 1, 0, 1, 1, '101', 1, '+201000001', '08:30:00', 1,
   100.00, 1, 10.00, 5.00, 15.00, 85.00, '', 1);
INSERT INTO tr (trno, guide, excursion, agent, pax, fdate, tdate, days, freedays, dayrate, otheramount, total, note, cuser, cdt, paydate,
  paymethod, paidamount, payref, status, firstap) VALUES
  ('TR-1', 'Omar', 'City Tour', 'Sun Travel', 12, '2025-03-01', '2025-03-05', 5, 1, 50.00, 20.00, 220.00, '', 'Ahmed', '2025-03-06 10:00:00',
   '2025-03-07', 'Cash', 220.00, 'P-1', 0, 0),
  ('TR-2', 'Hany', 'Desert Safari', 'Blue Sky', 6, '2025-03-02', '2025-03-03', 2, 0, 50.00, 0.00, 100.00, '', 'Sara', '2025-03-04 10:00:00',
   NULL, NULL, NULL, NULL, 0, 0);
INSERT INTO expences (sheetno, edate, name, description, amount, paydate, paymethod, payref, cuser, cdt, status, firstap,
  secondap, complet_status) VALUES
  ('EX-1', '2025-03-01', 'Omar', 'Fuel', 120.00, NULL, NULL, NULL, 'Ahmed', '2025-03-01 09:00:00', 1, 0, 0, 0),
  ('EX-2', '2025-03-02', 'Hany', 'Tickets', 80.00, NULL, NULL, NULL, 'Sara', '2025-03-02 09:00:00', 1, 1, 0, 0),
  ('EX-3', '2025-03-03', 'Omar', 'Lunch', 45.00, '2025-03-05', 'Cash', 'P-9', 'Ahmed', '2025-03-03 09:00:00', 1, 1, 1, 0);

USE acc;
INSERT INTO account VALUES (1, '100-200-300', 1, 1), (2, '400-500-600', 2, 2);

USE somo;
INSERT INTO claim VALUES (9001, 301, 7001), (9002, 302, 7002);
INSERT INTO people (claim, human, name) VALUES (9001, 'MR', 'SMITH'), (9001, 'MRS', 'SMITH'), (9001, 'CHD', 'SMITH'),
  (9002, 'MR', 'JONES'), (9002, 'INF', 'JONES');
INSERT INTO [order] (claim, hotel) VALUES (9001, -2147483647), (9001, 501), (9002, 502);
