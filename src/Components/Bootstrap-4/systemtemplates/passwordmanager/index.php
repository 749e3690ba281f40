<div class="container p-3">
	<div class="card">
		<div class="card-header">
			<h4>Password Reset</h4>
		</div>
		<div class="card-body">
			<p>Enter the email address of your account. A link to reset your password will be sent to it.</p>
			<form method="post" action="<?php echo set_url('passwordmanager/postresetlink'); ?>">
				<input class="form-control" type="email" name="email" placeholder="Email" required>
				<button class="btn btn-primary mt-3" type="submit">Send Reset Link</button>
			</form>
		</div>
	</div>
</div>
