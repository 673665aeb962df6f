-- The gift card database, made by the database stand-in when there is no cards.mdb yet. Columns
-- stand in the order the program reads them by position. Dates are kept as the program writes
-- them, text in the current culture, and the JETDATE collation orders them as dates. Passwords
-- are kept as processor.hash_password makes them; the first user is admin, password admin.
CREATE TABLE card (card_no TEXT PRIMARY KEY, card_status TEXT, card_activated TEXT COLLATE JETDATE, card_upadte TEXT COLLATE JETDATE, card_initial DOUBLE, card_point INTEGER, card_notes TEXT);
CREATE TABLE gifttrxn (trns_id DOUBLE PRIMARY KEY, trns_card TEXT, trns_amount DOUBLE, trns_type TEXT, trns_user TEXT, trns_date TEXT COLLATE JETDATE, trns_balance DOUBLE, trns_point INTEGER);
CREATE TABLE client (userid TEXT PRIMARY KEY, user_password TEXT, user_level TEXT);
INSERT INTO client (userid, user_password, user_level) VALUES ('admin', '5JHa63plG3UBGQ8ab5mowA==:kYy12O6UXrXD83JykOtsZeD/CbXLI+yk9tldF0lhHR8=', 'Admin');
